Partial Class Form_Einstellungen
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Einstellungen))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_APEinstellungen = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.but_Startassistent = New System.Windows.Forms.Button()
        Me.but_MenuePosition = New System.Windows.Forms.Button()
        Me.PanelSeitenaufruf = New System.Windows.Forms.Panel()
        Me.chk_VVnachStart = New System.Windows.Forms.CheckBox()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.chk_DepotWinMerken = New System.Windows.Forms.CheckBox()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.rad_HFePos_normal = New System.Windows.Forms.RadioButton()
        Me.rad_HFePos_Letztes = New System.Windows.Forms.RadioButton()
        Me.rad_HFePos_Maximiert = New System.Windows.Forms.RadioButton()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.TP_AllgEinstellungen = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.numi_zipVers = New System.Windows.Forms.NumericUpDown()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chk_Internetverbindung_nicht_pruefen = New System.Windows.Forms.CheckBox()
        Me.Panel_KopfFussEinzDiagramme = New System.Windows.Forms.Panel()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.but_Printdialog = New System.Windows.Forms.Button()
        Me.But_HeaderFooter = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel_Haushaltsbuch = New System.Windows.Forms.Panel()
        Me.Chk_ProfHH = New System.Windows.Forms.CheckBox()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel_Zugangspasswort = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.but_PW = New System.Windows.Forms.Button()
        Me.but_PW_Loe = New System.Windows.Forms.Button()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel_Datensicherung = New System.Windows.Forms.Panel()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.chk_ohneDokumenteSichern = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.chk_taeglDS = New System.Windows.Forms.CheckBox()
        Me.num_xProgStartsDS = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.but_ProgDSPfad = New System.Windows.Forms.Button()
        Me.lbl_ProgDSPfad = New System.Windows.Forms.Label()
        Me.but_PfadLoeschenDS = New System.Windows.Forms.Button()
        Me.TabPageDaten = New System.Windows.Forms.TabPage()
        Me.rad_WPVerm_KWVerkGeb = New System.Windows.Forms.RadioButton()
        Me.rad_WPVerm_Kurswert = New System.Windows.Forms.RadioButton()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.but_AktionEinstellungen = New System.Windows.Forms.Button()
        Me.but_AnlassEinstellungen = New System.Windows.Forms.Button()
        Me.but_SpeichernTermine = New System.Windows.Forms.Button()
        Me.num_Termine = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.but_Download = New System.Windows.Forms.Button()
        Me.but_TextErfassenZiele = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.but_RisikoGesp = New System.Windows.Forms.Button()
        Me.but_RisikoVorschlag2 = New System.Windows.Forms.Button()
        Me.but_RisikoVorschlag1 = New System.Windows.Forms.Button()
        Me.but_SpeichernRisikoBezeichnungen = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_Risiko5 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_Risiko4 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_Risiko1 = New System.Windows.Forms.TextBox()
        Me.txt_Risiko3 = New System.Windows.Forms.TextBox()
        Me.txt_Risiko2 = New System.Windows.Forms.TextBox()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControlAnalyse = New DevExpress.XtraEditors.LabelControl()
        Me.but_AnalyseTextErfassen = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtwStopMKurs = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtwStopMGewinn = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.but_VersicherungenRisikoZuO = New System.Windows.Forms.Button()
        Me.txtpStopMProzent = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.but_VersicherungenRisiken = New System.Windows.Forms.Button()
        Me.txtwStopPKurs = New System.Windows.Forms.TextBox()
        Me.txtwStopPGewinn = New System.Windows.Forms.TextBox()
        Me.but_VersicherungenZuO = New System.Windows.Forms.Button()
        Me.txtpStopPProzent = New System.Windows.Forms.TextBox()
        Me.LabelControlVersicherungen = New DevExpress.XtraEditors.LabelControl()
        Me.but_WPStops = New System.Windows.Forms.Button()
        Me.TP_ProfFirma = New System.Windows.Forms.TabPage()
        Me.TP_Datenbank = New System.Windows.Forms.TabPage()
        Me.but_Dokumentenverzeichnis2 = New System.Windows.Forms.Button()
        Me.but_DB_Verzeichnis = New System.Windows.Forms.Button()
        Me.But_SQLDateiEinlesen = New System.Windows.Forms.Button()
        Me.but_DBExportOhneDaten = New System.Windows.Forms.Button()
        Me.Lbl_DBPfadAktuell = New System.Windows.Forms.Label()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.but_PfadLoeschen = New System.Windows.Forms.Button()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_PfadDatenbank = New System.Windows.Forms.Label()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.But_SQL = New System.Windows.Forms.Button()
        Me.But_dbloeschen = New System.Windows.Forms.Button()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.But_PfadDatenbank = New System.Windows.Forms.Button()
        Me.But_DBImport = New System.Windows.Forms.Button()
        Me.But_DBsichern = New System.Windows.Forms.Button()
        Me.But_DBexport = New System.Windows.Forms.Button()
        Me.but_ReorgDatenLoeschen = New System.Windows.Forms.Button()
        Me.but_komprimieren = New System.Windows.Forms.Button()
        Me.TP_Registrierung = New System.Windows.Forms.TabPage()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_Lizenz1 = New System.Windows.Forms.Label()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.but_RegDialog = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TP_Pruefungen = New System.Windows.Forms.TabPage()
        Me.but_Benutzerlog = New System.Windows.Forms.Button()
        Me.but_NetzwerkInternet = New System.Windows.Forms.Button()
        Me.but_weitere_Pruefungen = New System.Windows.Forms.Button()
        Me.but_Wertpapiere_Prufen = New System.Windows.Forms.Button()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.but_SendErrorlog = New System.Windows.Forms.Button()
        Me.but_Fondssparvertraege = New System.Windows.Forms.Button()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.but_Datenbankverzeichnis = New System.Windows.Forms.Button()
        Me.but_Dokumentenverzeichnis = New System.Windows.Forms.Button()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.but_Alleinerziehende = New System.Windows.Forms.Button()
        Me.but_Dokumente_Pruefen = New System.Windows.Forms.Button()
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.Panel_unten = New System.Windows.Forms.Panel()
        Me.but_Testversion = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TP_APEinstellungen.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelSeitenaufruf.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TP_AllgEinstellungen.SuspendLayout()
        CType(Me.numi_zipVers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel_KopfFussEinzDiagramme.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Haushaltsbuch.SuspendLayout()
        Me.Panel_Zugangspasswort.SuspendLayout()
        Me.Panel_Datensicherung.SuspendLayout()
        CType(Me.num_xProgStartsDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDaten.SuspendLayout()
        CType(Me.num_Termine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_Datenbank.SuspendLayout()
        Me.TP_Registrierung.SuspendLayout()
        Me.TP_Pruefungen.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TP_APEinstellungen)
        Me.TabControl1.Controls.Add(Me.TP_AllgEinstellungen)
        Me.TabControl1.Controls.Add(Me.TabPageDaten)
        Me.TabControl1.Controls.Add(Me.TP_ProfFirma)
        Me.TabControl1.Controls.Add(Me.TP_Datenbank)
        Me.TabControl1.Controls.Add(Me.TP_Registrierung)
        Me.TabControl1.Controls.Add(Me.TP_Pruefungen)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(129, 20)
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(829, 567)
        Me.TabControl1.TabIndex = 0
        '
        'TP_APEinstellungen
        '
        Me.TP_APEinstellungen.AutoScroll = True
        Me.TP_APEinstellungen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_APEinstellungen.Controls.Add(Me.Panel2)
        Me.TP_APEinstellungen.Controls.Add(Me.Panel5)
        Me.TP_APEinstellungen.Controls.Add(Me.PanelSeitenaufruf)
        Me.TP_APEinstellungen.Controls.Add(Me.Panel6)
        Me.TP_APEinstellungen.Controls.Add(Me.Panel12)
        Me.TP_APEinstellungen.Location = New System.Drawing.Point(4, 24)
        Me.TP_APEinstellungen.Name = "TP_APEinstellungen"
        Me.TP_APEinstellungen.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TP_APEinstellungen.Size = New System.Drawing.Size(821, 539)
        Me.TP_APEinstellungen.TabIndex = 0
        Me.TP_APEinstellungen.Text = "AP Einstellungen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.LabelControl32)
        Me.Panel2.Location = New System.Drawing.Point(20, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(785, 27)
        Me.Panel2.TabIndex = 453
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(224, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(289, 13)
        Me.Label27.TabIndex = 451
        Me.Label27.Text = "Diese Einstellungen gelten nur für den aktuellen Arbeitsplatz"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl32.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl32.LineVisible = True
        Me.LabelControl32.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl32.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(785, 24)
        Me.LabelControl32.TabIndex = 450
        Me.LabelControl32.Text = "Arbeitsplatzspezifische Einstellungen"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.LabelControl23)
        Me.Panel5.Controls.Add(Me.but_Startassistent)
        Me.Panel5.Controls.Add(Me.but_MenuePosition)
        Me.Panel5.Location = New System.Drawing.Point(20, 41)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(380, 74)
        Me.Panel5.TabIndex = 80
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl23.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl23.LineVisible = True
        Me.LabelControl23.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl23.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl23.TabIndex = 454
        Me.LabelControl23.Text = "Auswahl-Menü Position    Start-Assistent"
        '
        'but_Startassistent
        '
        Me.but_Startassistent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Startassistent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Startassistent.Location = New System.Drawing.Point(283, 30)
        Me.but_Startassistent.Name = "but_Startassistent"
        Me.but_Startassistent.Size = New System.Drawing.Size(94, 40)
        Me.but_Startassistent.TabIndex = 1
        Me.but_Startassistent.Text = "Startassistent wieder anzeigen"
        Me.but_Startassistent.UseVisualStyleBackColor = True
        '
        'but_MenuePosition
        '
        Me.but_MenuePosition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_MenuePosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_MenuePosition.Location = New System.Drawing.Point(0, 30)
        Me.but_MenuePosition.Name = "but_MenuePosition"
        Me.but_MenuePosition.Size = New System.Drawing.Size(273, 40)
        Me.but_MenuePosition.TabIndex = 0
        Me.but_MenuePosition.Text = "Position des Auswahlmenüs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ändern (links - rechts - oben) oder mit [F2]"
        Me.but_MenuePosition.UseVisualStyleBackColor = True
        '
        'PanelSeitenaufruf
        '
        Me.PanelSeitenaufruf.BackColor = System.Drawing.Color.Transparent
        Me.PanelSeitenaufruf.Controls.Add(Me.chk_VVnachStart)
        Me.PanelSeitenaufruf.Controls.Add(Me.LabelControl20)
        Me.PanelSeitenaufruf.Location = New System.Drawing.Point(20, 121)
        Me.PanelSeitenaufruf.Name = "PanelSeitenaufruf"
        Me.PanelSeitenaufruf.Size = New System.Drawing.Size(380, 67)
        Me.PanelSeitenaufruf.TabIndex = 82
        '
        'chk_VVnachStart
        '
        Me.chk_VVnachStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_VVnachStart.Location = New System.Drawing.Point(3, 30)
        Me.chk_VVnachStart.Name = "chk_VVnachStart"
        Me.chk_VVnachStart.Size = New System.Drawing.Size(374, 33)
        Me.chk_VVnachStart.TabIndex = 0
        Me.chk_VVnachStart.Text = "Nach Programmstart bzw. 'Kunden öffnen' anstatt 'Übersicht' den Bereich 'Vermögen" & _
            "/Verbindlkeiten' aufrufen."
        Me.chk_VVnachStart.UseVisualStyleBackColor = True
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl20.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl20.LineVisible = True
        Me.LabelControl20.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl20.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl20.TabIndex = 451
        Me.LabelControl20.Text = "Seitenaufruf nach Programmstart"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.chk_DepotWinMerken)
        Me.Panel6.Controls.Add(Me.LabelControl19)
        Me.Panel6.Location = New System.Drawing.Point(424, 147)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(380, 53)
        Me.Panel6.TabIndex = 82
        '
        'chk_DepotWinMerken
        '
        Me.chk_DepotWinMerken.AutoSize = True
        Me.chk_DepotWinMerken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_DepotWinMerken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DepotWinMerken.Location = New System.Drawing.Point(3, 28)
        Me.chk_DepotWinMerken.Name = "chk_DepotWinMerken"
        Me.chk_DepotWinMerken.Size = New System.Drawing.Size(161, 17)
        Me.chk_DepotWinMerken.TabIndex = 0
        Me.chk_DepotWinMerken.Text = "merken und wiederherstellen"
        Me.chk_DepotWinMerken.UseVisualStyleBackColor = True
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl19.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl19.LineVisible = True
        Me.LabelControl19.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl19.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl19.TabIndex = 450
        Me.LabelControl19.Text = "Position und Größe des Depotfensters"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Transparent
        Me.Panel12.Controls.Add(Me.rad_HFePos_normal)
        Me.Panel12.Controls.Add(Me.rad_HFePos_Letztes)
        Me.Panel12.Controls.Add(Me.rad_HFePos_Maximiert)
        Me.Panel12.Controls.Add(Me.LabelControl18)
        Me.Panel12.Location = New System.Drawing.Point(424, 41)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(380, 100)
        Me.Panel12.TabIndex = 83
        '
        'rad_HFePos_normal
        '
        Me.rad_HFePos_normal.AutoSize = True
        Me.rad_HFePos_normal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_HFePos_normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_HFePos_normal.Location = New System.Drawing.Point(3, 53)
        Me.rad_HFePos_normal.Name = "rad_HFePos_normal"
        Me.rad_HFePos_normal.Size = New System.Drawing.Size(62, 17)
        Me.rad_HFePos_normal.TabIndex = 1
        Me.rad_HFePos_normal.TabStop = True
        Me.rad_HFePos_normal.Text = "zentriert"
        Me.rad_HFePos_normal.UseVisualStyleBackColor = True
        '
        'rad_HFePos_Letztes
        '
        Me.rad_HFePos_Letztes.AutoSize = True
        Me.rad_HFePos_Letztes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_HFePos_Letztes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_HFePos_Letztes.Location = New System.Drawing.Point(3, 30)
        Me.rad_HFePos_Letztes.Name = "rad_HFePos_Letztes"
        Me.rad_HFePos_Letztes.Size = New System.Drawing.Size(168, 17)
        Me.rad_HFePos_Letztes.TabIndex = 0
        Me.rad_HFePos_Letztes.TabStop = True
        Me.rad_HFePos_Letztes.Text = "wie bei letztem Programmende"
        Me.rad_HFePos_Letztes.UseVisualStyleBackColor = True
        '
        'rad_HFePos_Maximiert
        '
        Me.rad_HFePos_Maximiert.AutoSize = True
        Me.rad_HFePos_Maximiert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_HFePos_Maximiert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_HFePos_Maximiert.Location = New System.Drawing.Point(3, 76)
        Me.rad_HFePos_Maximiert.Name = "rad_HFePos_Maximiert"
        Me.rad_HFePos_Maximiert.Size = New System.Drawing.Size(68, 17)
        Me.rad_HFePos_Maximiert.TabIndex = 2
        Me.rad_HFePos_Maximiert.TabStop = True
        Me.rad_HFePos_Maximiert.Text = "maximiert"
        Me.rad_HFePos_Maximiert.UseVisualStyleBackColor = True
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl18.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl18.LineVisible = True
        Me.LabelControl18.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl18.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl18.TabIndex = 449
        Me.LabelControl18.Text = "Position und Größe des Hauptfensters bei Programmstart"
        '
        'TP_AllgEinstellungen
        '
        Me.TP_AllgEinstellungen.AutoScroll = True
        Me.TP_AllgEinstellungen.Controls.Add(Me.Label24)
        Me.TP_AllgEinstellungen.Controls.Add(Me.numi_zipVers)
        Me.TP_AllgEinstellungen.Controls.Add(Me.LabelControl29)
        Me.TP_AllgEinstellungen.Controls.Add(Me.Panel1)
        Me.TP_AllgEinstellungen.Controls.Add(Me.Panel_KopfFussEinzDiagramme)
        Me.TP_AllgEinstellungen.Controls.Add(Me.Panel_Haushaltsbuch)
        Me.TP_AllgEinstellungen.Controls.Add(Me.Panel_Zugangspasswort)
        Me.TP_AllgEinstellungen.Controls.Add(Me.Panel_Datensicherung)
        Me.TP_AllgEinstellungen.Location = New System.Drawing.Point(4, 24)
        Me.TP_AllgEinstellungen.Name = "TP_AllgEinstellungen"
        Me.TP_AllgEinstellungen.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TP_AllgEinstellungen.Size = New System.Drawing.Size(821, 539)
        Me.TP_AllgEinstellungen.TabIndex = 6
        Me.TP_AllgEinstellungen.Text = "Allg. Einstellungen"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(76, 518)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(248, 19)
        Me.Label24.TabIndex = 566
        Me.Label24.Text = "1=sevZip, 2=zipsharp (ohne Datensicherung)"
        '
        'numi_zipVers
        '
        Me.numi_zipVers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numi_zipVers.Location = New System.Drawing.Point(20, 516)
        Me.numi_zipVers.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numi_zipVers.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numi_zipVers.Name = "numi_zipVers"
        Me.numi_zipVers.Size = New System.Drawing.Size(50, 22)
        Me.numi_zipVers.TabIndex = 565
        Me.numi_zipVers.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numi_zipVers.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl29.LineVisible = True
        Me.LabelControl29.Location = New System.Drawing.Point(20, 490)
        Me.LabelControl29.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl29.TabIndex = 564
        Me.LabelControl29.Text = "Zip-Version"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LabelControl28)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.chk_Internetverbindung_nicht_pruefen)
        Me.Panel1.Location = New System.Drawing.Point(20, 375)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(380, 108)
        Me.Panel1.TabIndex = 562
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl28.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl28.LineVisible = True
        Me.LabelControl28.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl28.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl28.TabIndex = 559
        Me.LabelControl28.Text = "Interntverbindung prüfen"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(19, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(358, 56)
        Me.Label21.TabIndex = 560
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'chk_Internetverbindung_nicht_pruefen
        '
        Me.chk_Internetverbindung_nicht_pruefen.AutoSize = True
        Me.chk_Internetverbindung_nicht_pruefen.BackColor = System.Drawing.Color.Transparent
        Me.chk_Internetverbindung_nicht_pruefen.Location = New System.Drawing.Point(3, 30)
        Me.chk_Internetverbindung_nicht_pruefen.Name = "chk_Internetverbindung_nicht_pruefen"
        Me.chk_Internetverbindung_nicht_pruefen.Size = New System.Drawing.Size(233, 17)
        Me.chk_Internetverbindung_nicht_pruefen.TabIndex = 558
        Me.chk_Internetverbindung_nicht_pruefen.Text = "Prüfung auf Internetverbindung ausschalten"
        Me.chk_Internetverbindung_nicht_pruefen.UseVisualStyleBackColor = False
        '
        'Panel_KopfFussEinzDiagramme
        '
        Me.Panel_KopfFussEinzDiagramme.Controls.Add(Me.ChartControl1)
        Me.Panel_KopfFussEinzDiagramme.Controls.Add(Me.LabelControl24)
        Me.Panel_KopfFussEinzDiagramme.Controls.Add(Me.but_Printdialog)
        Me.Panel_KopfFussEinzDiagramme.Controls.Add(Me.But_HeaderFooter)
        Me.Panel_KopfFussEinzDiagramme.Controls.Add(Me.Label4)
        Me.Panel_KopfFussEinzDiagramme.Location = New System.Drawing.Point(426, 10)
        Me.Panel_KopfFussEinzDiagramme.Name = "Panel_KopfFussEinzDiagramme"
        Me.Panel_KopfFussEinzDiagramme.Size = New System.Drawing.Size(380, 261)
        Me.Panel_KopfFussEinzDiagramme.TabIndex = 454
        '
        'ChartControl1
        '
        Me.ChartControl1.BackColor = System.Drawing.Color.Transparent
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.Location = New System.Drawing.Point(358, 119)
        Me.ChartControl1.Name = "ChartControl1"
        SideBySideBarSeriesLabel1.LineVisible = True
        SideBySideBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.Name = "Series 1"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        SideBySideBarSeriesLabel2.LineVisible = True
        SideBySideBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = SideBySideBarSeriesLabel2
        Me.ChartControl1.Size = New System.Drawing.Size(10, 122)
        Me.ChartControl1.TabIndex = 454
        Me.ChartControl1.Visible = False
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl24.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl24.LineVisible = True
        Me.LabelControl24.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl24.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl24.TabIndex = 451
        Me.LabelControl24.Text = "Kopf- u. Fußbereich in der Druckvorschau einzelner Diagramme"
        '
        'but_Printdialog
        '
        Me.but_Printdialog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Printdialog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Printdialog.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_Printdialog.Location = New System.Drawing.Point(1, 47)
        Me.but_Printdialog.Name = "but_Printdialog"
        Me.but_Printdialog.Size = New System.Drawing.Size(91, 25)
        Me.but_Printdialog.TabIndex = 1
        Me.but_Printdialog.Text = "Dialog aufrufen"
        Me.but_Printdialog.UseVisualStyleBackColor = True
        '
        'But_HeaderFooter
        '
        Me.But_HeaderFooter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_HeaderFooter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_HeaderFooter.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.But_HeaderFooter.Location = New System.Drawing.Point(1, 150)
        Me.But_HeaderFooter.Name = "But_HeaderFooter"
        Me.But_HeaderFooter.Size = New System.Drawing.Size(91, 25)
        Me.But_HeaderFooter.TabIndex = 2
        Me.But_HeaderFooter.Text = "Speichern"
        Me.But_HeaderFooter.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(-2, 27)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(370, 230)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Panel_Haushaltsbuch
        '
        Me.Panel_Haushaltsbuch.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Haushaltsbuch.Controls.Add(Me.Chk_ProfHH)
        Me.Panel_Haushaltsbuch.Controls.Add(Me.LabelControl21)
        Me.Panel_Haushaltsbuch.Location = New System.Drawing.Point(20, 316)
        Me.Panel_Haushaltsbuch.Name = "Panel_Haushaltsbuch"
        Me.Panel_Haushaltsbuch.Size = New System.Drawing.Size(380, 48)
        Me.Panel_Haushaltsbuch.TabIndex = 85
        '
        'Chk_ProfHH
        '
        Me.Chk_ProfHH.AutoSize = True
        Me.Chk_ProfHH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chk_ProfHH.Location = New System.Drawing.Point(3, 27)
        Me.Chk_ProfHH.Name = "Chk_ProfHH"
        Me.Chk_ProfHH.Size = New System.Drawing.Size(274, 17)
        Me.Chk_ProfHH.TabIndex = 0
        Me.Chk_ProfHH.Text = "In der Professional Edition: Haushaltsbuch aktivieren"
        Me.Chk_ProfHH.UseVisualStyleBackColor = True
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl21.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl21.LineVisible = True
        Me.LabelControl21.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl21.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl21.TabIndex = 452
        Me.LabelControl21.Text = "Haushaltsbuch"
        '
        'Panel_Zugangspasswort
        '
        Me.Panel_Zugangspasswort.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Zugangspasswort.Controls.Add(Me.Label2)
        Me.Panel_Zugangspasswort.Controls.Add(Me.but_PW)
        Me.Panel_Zugangspasswort.Controls.Add(Me.but_PW_Loe)
        Me.Panel_Zugangspasswort.Controls.Add(Me.LabelControl22)
        Me.Panel_Zugangspasswort.Location = New System.Drawing.Point(20, 207)
        Me.Panel_Zugangspasswort.Name = "Panel_Zugangspasswort"
        Me.Panel_Zugangspasswort.Size = New System.Drawing.Size(380, 103)
        Me.Panel_Zugangspasswort.TabIndex = 84
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(-2, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(369, 43)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Bitte vergessen Sie nie das Kennwort. Auch der Programm- hersteller kann das Kennw" & _
            "ort nicht ermitteln. Verwenden Sie sichere Kennwörter (mit Zahlen und Sonderzei" & _
            "chen)."
        '
        'but_PW
        '
        Me.but_PW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_PW.Image = CType(resources.GetObject("but_PW.Image"), System.Drawing.Image)
        Me.but_PW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_PW.Location = New System.Drawing.Point(1, 30)
        Me.but_PW.Name = "but_PW"
        Me.but_PW.Size = New System.Drawing.Size(143, 25)
        Me.but_PW.TabIndex = 0
        Me.but_PW.Text = "   Passwort setzen"
        Me.but_PW.UseVisualStyleBackColor = True
        '
        'but_PW_Loe
        '
        Me.but_PW_Loe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PW_Loe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PW_Loe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_PW_Loe.Image = CType(resources.GetObject("but_PW_Loe.Image"), System.Drawing.Image)
        Me.but_PW_Loe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_PW_Loe.Location = New System.Drawing.Point(150, 30)
        Me.but_PW_Loe.Name = "but_PW_Loe"
        Me.but_PW_Loe.Size = New System.Drawing.Size(124, 25)
        Me.but_PW_Loe.TabIndex = 1
        Me.but_PW_Loe.Text = "   Passwort löschen"
        Me.but_PW_Loe.UseVisualStyleBackColor = True
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl22.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl22.LineVisible = True
        Me.LabelControl22.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl22.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl22.TabIndex = 453
        Me.LabelControl22.Text = "Zugangs-Passwort"
        '
        'Panel_Datensicherung
        '
        Me.Panel_Datensicherung.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Datensicherung.Controls.Add(Me.LabelControl25)
        Me.Panel_Datensicherung.Controls.Add(Me.chk_ohneDokumenteSichern)
        Me.Panel_Datensicherung.Controls.Add(Me.Label33)
        Me.Panel_Datensicherung.Controls.Add(Me.chk_taeglDS)
        Me.Panel_Datensicherung.Controls.Add(Me.num_xProgStartsDS)
        Me.Panel_Datensicherung.Controls.Add(Me.Label15)
        Me.Panel_Datensicherung.Controls.Add(Me.Label14)
        Me.Panel_Datensicherung.Controls.Add(Me.Label13)
        Me.Panel_Datensicherung.Controls.Add(Me.but_ProgDSPfad)
        Me.Panel_Datensicherung.Controls.Add(Me.lbl_ProgDSPfad)
        Me.Panel_Datensicherung.Controls.Add(Me.but_PfadLoeschenDS)
        Me.Panel_Datensicherung.Location = New System.Drawing.Point(20, 10)
        Me.Panel_Datensicherung.Name = "Panel_Datensicherung"
        Me.Panel_Datensicherung.Size = New System.Drawing.Size(380, 191)
        Me.Panel_Datensicherung.TabIndex = 83
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl25.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl25.LineVisible = True
        Me.LabelControl25.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl25.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(380, 24)
        Me.LabelControl25.TabIndex = 455
        Me.LabelControl25.Text = "Datensicherung"
        '
        'chk_ohneDokumenteSichern
        '
        Me.chk_ohneDokumenteSichern.AutoSize = True
        Me.chk_ohneDokumenteSichern.Location = New System.Drawing.Point(3, 81)
        Me.chk_ohneDokumenteSichern.Name = "chk_ohneDokumenteSichern"
        Me.chk_ohneDokumenteSichern.Size = New System.Drawing.Size(145, 17)
        Me.chk_ohneDokumenteSichern.TabIndex = 4
        Me.chk_ohneDokumenteSichern.Text = "ohne Dokumente sichern"
        Me.chk_ohneDokumenteSichern.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(192, 30)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(188, 76)
        Me.Label33.TabIndex = 73
        Me.Label33.Text = "Im Netzwerk sollte die Datensicherung immer manuell oder auf andere Weise vorgeno" & _
            "mmen werden."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_taeglDS
        '
        Me.chk_taeglDS.AutoSize = True
        Me.chk_taeglDS.Location = New System.Drawing.Point(3, 30)
        Me.chk_taeglDS.Name = "chk_taeglDS"
        Me.chk_taeglDS.Size = New System.Drawing.Size(145, 17)
        Me.chk_taeglDS.TabIndex = 0
        Me.chk_taeglDS.Text = "Tägliche Datensicherung"
        Me.chk_taeglDS.UseVisualStyleBackColor = True
        '
        'num_xProgStartsDS
        '
        Me.num_xProgStartsDS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num_xProgStartsDS.Location = New System.Drawing.Point(30, 53)
        Me.num_xProgStartsDS.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.num_xProgStartsDS.Name = "num_xProgStartsDS"
        Me.num_xProgStartsDS.Size = New System.Drawing.Size(40, 22)
        Me.num_xProgStartsDS.TabIndex = 2
        Me.num_xProgStartsDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(71, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(173, 23)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Programmstarts sichern."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 23)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Alle "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(0, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(209, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Pfad für die Sicherungsdateien (zip):"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_ProgDSPfad
        '
        Me.but_ProgDSPfad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ProgDSPfad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_ProgDSPfad.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_ProgDSPfad.Location = New System.Drawing.Point(1, 154)
        Me.but_ProgDSPfad.Name = "but_ProgDSPfad"
        Me.but_ProgDSPfad.Size = New System.Drawing.Size(143, 25)
        Me.but_ProgDSPfad.TabIndex = 7
        Me.but_ProgDSPfad.Text = "Sicherungspfad festlegen"
        Me.but_ProgDSPfad.UseVisualStyleBackColor = True
        '
        'lbl_ProgDSPfad
        '
        Me.lbl_ProgDSPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ProgDSPfad.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_ProgDSPfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ProgDSPfad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ProgDSPfad.Location = New System.Drawing.Point(3, 131)
        Me.lbl_ProgDSPfad.Name = "lbl_ProgDSPfad"
        Me.lbl_ProgDSPfad.Size = New System.Drawing.Size(374, 20)
        Me.lbl_ProgDSPfad.TabIndex = 6
        Me.lbl_ProgDSPfad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_PfadLoeschenDS
        '
        Me.but_PfadLoeschenDS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PfadLoeschenDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PfadLoeschenDS.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_PfadLoeschenDS.Location = New System.Drawing.Point(150, 154)
        Me.but_PfadLoeschenDS.Name = "but_PfadLoeschenDS"
        Me.but_PfadLoeschenDS.Size = New System.Drawing.Size(124, 25)
        Me.but_PfadLoeschenDS.TabIndex = 8
        Me.but_PfadLoeschenDS.Text = "Pfad löschen"
        Me.but_PfadLoeschenDS.UseVisualStyleBackColor = True
        '
        'TabPageDaten
        '
        Me.TabPageDaten.AutoScroll = True
        Me.TabPageDaten.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDaten.Controls.Add(Me.rad_WPVerm_KWVerkGeb)
        Me.TabPageDaten.Controls.Add(Me.rad_WPVerm_Kurswert)
        Me.TabPageDaten.Controls.Add(Me.LabelControl17)
        Me.TabPageDaten.Controls.Add(Me.Label19)
        Me.TabPageDaten.Controls.Add(Me.but_AktionEinstellungen)
        Me.TabPageDaten.Controls.Add(Me.but_AnlassEinstellungen)
        Me.TabPageDaten.Controls.Add(Me.but_SpeichernTermine)
        Me.TabPageDaten.Controls.Add(Me.num_Termine)
        Me.TabPageDaten.Controls.Add(Me.Label10)
        Me.TabPageDaten.Controls.Add(Me.LabelControl27)
        Me.TabPageDaten.Controls.Add(Me.but_Download)
        Me.TabPageDaten.Controls.Add(Me.but_TextErfassenZiele)
        Me.TabPageDaten.Controls.Add(Me.Label9)
        Me.TabPageDaten.Controls.Add(Me.Label7)
        Me.TabPageDaten.Controls.Add(Me.but_RisikoGesp)
        Me.TabPageDaten.Controls.Add(Me.but_RisikoVorschlag2)
        Me.TabPageDaten.Controls.Add(Me.but_RisikoVorschlag1)
        Me.TabPageDaten.Controls.Add(Me.but_SpeichernRisikoBezeichnungen)
        Me.TabPageDaten.Controls.Add(Me.Label23)
        Me.TabPageDaten.Controls.Add(Me.txt_Risiko5)
        Me.TabPageDaten.Controls.Add(Me.Label20)
        Me.TabPageDaten.Controls.Add(Me.txt_Risiko4)
        Me.TabPageDaten.Controls.Add(Me.Label12)
        Me.TabPageDaten.Controls.Add(Me.Label17)
        Me.TabPageDaten.Controls.Add(Me.Label18)
        Me.TabPageDaten.Controls.Add(Me.txt_Risiko1)
        Me.TabPageDaten.Controls.Add(Me.txt_Risiko3)
        Me.TabPageDaten.Controls.Add(Me.txt_Risiko2)
        Me.TabPageDaten.Controls.Add(Me.LabelControl10)
        Me.TabPageDaten.Controls.Add(Me.LabelControlAnalyse)
        Me.TabPageDaten.Controls.Add(Me.but_AnalyseTextErfassen)
        Me.TabPageDaten.Controls.Add(Me.Label70)
        Me.TabPageDaten.Controls.Add(Me.LabelControl12)
        Me.TabPageDaten.Controls.Add(Me.Label74)
        Me.TabPageDaten.Controls.Add(Me.Label5)
        Me.TabPageDaten.Controls.Add(Me.Label75)
        Me.TabPageDaten.Controls.Add(Me.LabelControl9)
        Me.TabPageDaten.Controls.Add(Me.txtwStopMKurs)
        Me.TabPageDaten.Controls.Add(Me.Label22)
        Me.TabPageDaten.Controls.Add(Me.Label76)
        Me.TabPageDaten.Controls.Add(Me.Label77)
        Me.TabPageDaten.Controls.Add(Me.txtwStopMGewinn)
        Me.TabPageDaten.Controls.Add(Me.Label26)
        Me.TabPageDaten.Controls.Add(Me.Label78)
        Me.TabPageDaten.Controls.Add(Me.but_VersicherungenRisikoZuO)
        Me.TabPageDaten.Controls.Add(Me.txtpStopMProzent)
        Me.TabPageDaten.Controls.Add(Me.Label29)
        Me.TabPageDaten.Controls.Add(Me.Label30)
        Me.TabPageDaten.Controls.Add(Me.LabelControl11)
        Me.TabPageDaten.Controls.Add(Me.Label32)
        Me.TabPageDaten.Controls.Add(Me.but_VersicherungenRisiken)
        Me.TabPageDaten.Controls.Add(Me.txtwStopPKurs)
        Me.TabPageDaten.Controls.Add(Me.txtwStopPGewinn)
        Me.TabPageDaten.Controls.Add(Me.but_VersicherungenZuO)
        Me.TabPageDaten.Controls.Add(Me.txtpStopPProzent)
        Me.TabPageDaten.Controls.Add(Me.LabelControlVersicherungen)
        Me.TabPageDaten.Controls.Add(Me.but_WPStops)
        Me.TabPageDaten.Location = New System.Drawing.Point(4, 24)
        Me.TabPageDaten.Name = "TabPageDaten"
        Me.TabPageDaten.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPageDaten.Size = New System.Drawing.Size(821, 539)
        Me.TabPageDaten.TabIndex = 1
        Me.TabPageDaten.Text = "Daten"
        '
        'rad_WPVerm_KWVerkGeb
        '
        Me.rad_WPVerm_KWVerkGeb.AutoSize = True
        Me.rad_WPVerm_KWVerkGeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_WPVerm_KWVerkGeb.Location = New System.Drawing.Point(165, 40)
        Me.rad_WPVerm_KWVerkGeb.Name = "rad_WPVerm_KWVerkGeb"
        Me.rad_WPVerm_KWVerkGeb.Size = New System.Drawing.Size(225, 17)
        Me.rad_WPVerm_KWVerkGeb.TabIndex = 486
        Me.rad_WPVerm_KWVerkGeb.TabStop = True
        Me.rad_WPVerm_KWVerkGeb.Text = "Kurswert abzügl. vorauss. Verkaufsspesen"
        Me.rad_WPVerm_KWVerkGeb.UseVisualStyleBackColor = True
        '
        'rad_WPVerm_Kurswert
        '
        Me.rad_WPVerm_Kurswert.AutoSize = True
        Me.rad_WPVerm_Kurswert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_WPVerm_Kurswert.Location = New System.Drawing.Point(20, 40)
        Me.rad_WPVerm_Kurswert.Name = "rad_WPVerm_Kurswert"
        Me.rad_WPVerm_Kurswert.Size = New System.Drawing.Size(135, 17)
        Me.rad_WPVerm_Kurswert.TabIndex = 485
        Me.rad_WPVerm_Kurswert.TabStop = True
        Me.rad_WPVerm_Kurswert.Text = "Kurswert (Stück x Kurs)"
        Me.rad_WPVerm_Kurswert.UseVisualStyleBackColor = True
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl17.LineVisible = True
        Me.LabelControl17.Location = New System.Drawing.Point(20, 10)
        Me.LabelControl17.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(340, 24)
        Me.LabelControl17.TabIndex = 484
        Me.LabelControl17.Text = "Wertpapiere:   Wertangabe in Vermögensaufstellungen"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(425, 387)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 13)
        Me.Label19.TabIndex = 483
        Me.Label19.Text = "Standard-Listen für"
        '
        'but_AktionEinstellungen
        '
        Me.but_AktionEinstellungen.Image = Global.vermoegensbilanz.My.Resources.Resources.cog
        Me.but_AktionEinstellungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AktionEinstellungen.Location = New System.Drawing.Point(617, 382)
        Me.but_AktionEinstellungen.Name = "but_AktionEinstellungen"
        Me.but_AktionEinstellungen.Size = New System.Drawing.Size(111, 23)
        Me.but_AktionEinstellungen.TabIndex = 482
        Me.but_AktionEinstellungen.Text = "Aktion, Aufgabe"
        Me.but_AktionEinstellungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_AktionEinstellungen.UseVisualStyleBackColor = True
        '
        'but_AnlassEinstellungen
        '
        Me.but_AnlassEinstellungen.Image = Global.vermoegensbilanz.My.Resources.Resources.cog
        Me.but_AnlassEinstellungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AnlassEinstellungen.Location = New System.Drawing.Point(527, 382)
        Me.but_AnlassEinstellungen.Name = "but_AnlassEinstellungen"
        Me.but_AnlassEinstellungen.Size = New System.Drawing.Size(84, 23)
        Me.but_AnlassEinstellungen.TabIndex = 481
        Me.but_AnlassEinstellungen.Text = "Anlass, Art"
        Me.but_AnlassEinstellungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_AnlassEinstellungen.UseVisualStyleBackColor = True
        '
        'but_SpeichernTermine
        '
        Me.but_SpeichernTermine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SpeichernTermine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_SpeichernTermine.Image = Global.vermoegensbilanz.My.Resources.Resources.saveHS
        Me.but_SpeichernTermine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_SpeichernTermine.Location = New System.Drawing.Point(643, 334)
        Me.but_SpeichernTermine.Name = "but_SpeichernTermine"
        Me.but_SpeichernTermine.Size = New System.Drawing.Size(79, 24)
        Me.but_SpeichernTermine.TabIndex = 480
        Me.but_SpeichernTermine.Text = "Speichern"
        Me.but_SpeichernTermine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_SpeichernTermine.UseVisualStyleBackColor = True
        '
        'num_Termine
        '
        Me.num_Termine.Location = New System.Drawing.Point(515, 337)
        Me.num_Termine.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.num_Termine.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num_Termine.Name = "num_Termine"
        Me.num_Termine.Size = New System.Drawing.Size(39, 20)
        Me.num_Termine.TabIndex = 478
        Me.num_Termine.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num_Termine.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(425, 314)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(360, 47)
        Me.Label10.TabIndex = 479
        Me.Label10.Text = "Termine werden mit ""ToDo >"" gekennzeichnet, wenn Termin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " in den nächste" & _
            "n                  Tagen fällig ist."
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl27.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl27.LineVisible = True
        Me.LabelControl27.Location = New System.Drawing.Point(428, 287)
        Me.LabelControl27.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(357, 24)
        Me.LabelControl27.TabIndex = 477
        Me.LabelControl27.Text = "Termine"
        '
        'but_Download
        '
        Me.but_Download.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Download.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Download.Image = Global.vermoegensbilanz.My.Resources.Resources.Web
        Me.but_Download.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Download.Location = New System.Drawing.Point(428, 225)
        Me.but_Download.Name = "but_Download"
        Me.but_Download.Size = New System.Drawing.Size(124, 52)
        Me.but_Download.TabIndex = 476
        Me.but_Download.Text = "Download und Speicherung der  Vorlagentexte"
        Me.but_Download.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Download.UseVisualStyleBackColor = True
        Me.but_Download.Visible = False
        '
        'but_TextErfassenZiele
        '
        Me.but_TextErfassenZiele.Location = New System.Drawing.Point(561, 225)
        Me.but_TextErfassenZiele.Name = "but_TextErfassenZiele"
        Me.but_TextErfassenZiele.Size = New System.Drawing.Size(161, 52)
        Me.but_TextErfassenZiele.TabIndex = 475
        Me.but_TextErfassenZiele.Text = "Vorlagentexte bearbeiten für Ziele, Risikobereitschaft, Strategie"
        Me.but_TextErfassenZiele.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_TextErfassenZiele.UseVisualStyleBackColor = True
        Me.but_TextErfassenZiele.Visible = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(17, 492)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(343, 29)
        Me.Label9.TabIndex = 474
        Me.Label9.Text = "Die Bezeichnungen werden in den Auswahlfeldern und in den Reports verwendet."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 337)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 473
        Me.Label7.Text = "Anzeigen:"
        '
        'but_RisikoGesp
        '
        Me.but_RisikoGesp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RisikoGesp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_RisikoGesp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_RisikoGesp.Location = New System.Drawing.Point(233, 332)
        Me.but_RisikoGesp.Name = "but_RisikoGesp"
        Me.but_RisikoGesp.Size = New System.Drawing.Size(127, 22)
        Me.but_RisikoGesp.TabIndex = 472
        Me.but_RisikoGesp.Text = "derzeit gespeichert"
        Me.but_RisikoGesp.UseVisualStyleBackColor = True
        '
        'but_RisikoVorschlag2
        '
        Me.but_RisikoVorschlag2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RisikoVorschlag2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_RisikoVorschlag2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_RisikoVorschlag2.Location = New System.Drawing.Point(155, 332)
        Me.but_RisikoVorschlag2.Name = "but_RisikoVorschlag2"
        Me.but_RisikoVorschlag2.Size = New System.Drawing.Size(72, 22)
        Me.but_RisikoVorschlag2.TabIndex = 471
        Me.but_RisikoVorschlag2.Text = "Vorschlag 2"
        Me.but_RisikoVorschlag2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_RisikoVorschlag2.UseVisualStyleBackColor = True
        '
        'but_RisikoVorschlag1
        '
        Me.but_RisikoVorschlag1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RisikoVorschlag1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_RisikoVorschlag1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_RisikoVorschlag1.Location = New System.Drawing.Point(77, 332)
        Me.but_RisikoVorschlag1.Name = "but_RisikoVorschlag1"
        Me.but_RisikoVorschlag1.Size = New System.Drawing.Size(72, 22)
        Me.but_RisikoVorschlag1.TabIndex = 470
        Me.but_RisikoVorschlag1.Text = "Vorschlag 1"
        Me.but_RisikoVorschlag1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_RisikoVorschlag1.UseVisualStyleBackColor = True
        '
        'but_SpeichernRisikoBezeichnungen
        '
        Me.but_SpeichernRisikoBezeichnungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SpeichernRisikoBezeichnungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_SpeichernRisikoBezeichnungen.Image = Global.vermoegensbilanz.My.Resources.Resources.saveHS
        Me.but_SpeichernRisikoBezeichnungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_SpeichernRisikoBezeichnungen.Location = New System.Drawing.Point(282, 457)
        Me.but_SpeichernRisikoBezeichnungen.Name = "but_SpeichernRisikoBezeichnungen"
        Me.but_SpeichernRisikoBezeichnungen.Size = New System.Drawing.Size(79, 24)
        Me.but_SpeichernRisikoBezeichnungen.TabIndex = 469
        Me.but_SpeichernRisikoBezeichnungen.Text = "Speichern"
        Me.but_SpeichernRisikoBezeichnungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_SpeichernRisikoBezeichnungen.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(17, 459)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(20, 19)
        Me.Label23.TabIndex = 467
        Me.Label23.Text = "5:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Risiko5
        '
        Me.txt_Risiko5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Risiko5.Location = New System.Drawing.Point(43, 459)
        Me.txt_Risiko5.MaxLength = 50
        Me.txt_Risiko5.Name = "txt_Risiko5"
        Me.txt_Risiko5.Size = New System.Drawing.Size(233, 21)
        Me.txt_Risiko5.TabIndex = 466
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 435)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 19)
        Me.Label20.TabIndex = 464
        Me.Label20.Text = "4:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Risiko4
        '
        Me.txt_Risiko4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Risiko4.Location = New System.Drawing.Point(43, 435)
        Me.txt_Risiko4.MaxLength = 50
        Me.txt_Risiko4.Name = "txt_Risiko4"
        Me.txt_Risiko4.Size = New System.Drawing.Size(233, 21)
        Me.txt_Risiko4.TabIndex = 463
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(17, 363)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 19)
        Me.Label12.TabIndex = 457
        Me.Label12.Text = "1:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(17, 387)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 19)
        Me.Label17.TabIndex = 458
        Me.Label17.Text = "2:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(17, 411)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 19)
        Me.Label18.TabIndex = 459
        Me.Label18.Text = "3:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Risiko1
        '
        Me.txt_Risiko1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Risiko1.Location = New System.Drawing.Point(43, 363)
        Me.txt_Risiko1.MaxLength = 50
        Me.txt_Risiko1.Name = "txt_Risiko1"
        Me.txt_Risiko1.Size = New System.Drawing.Size(233, 21)
        Me.txt_Risiko1.TabIndex = 454
        '
        'txt_Risiko3
        '
        Me.txt_Risiko3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Risiko3.Location = New System.Drawing.Point(43, 411)
        Me.txt_Risiko3.MaxLength = 50
        Me.txt_Risiko3.Name = "txt_Risiko3"
        Me.txt_Risiko3.Size = New System.Drawing.Size(233, 21)
        Me.txt_Risiko3.TabIndex = 456
        '
        'txt_Risiko2
        '
        Me.txt_Risiko2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Risiko2.Location = New System.Drawing.Point(43, 387)
        Me.txt_Risiko2.MaxLength = 50
        Me.txt_Risiko2.Name = "txt_Risiko2"
        Me.txt_Risiko2.Size = New System.Drawing.Size(233, 21)
        Me.txt_Risiko2.TabIndex = 455
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl10.LineVisible = True
        Me.LabelControl10.Location = New System.Drawing.Point(20, 302)
        Me.LabelControl10.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(340, 24)
        Me.LabelControl10.TabIndex = 453
        Me.LabelControl10.Text = "Risikoklassen:   Bezeichnungen"
        '
        'LabelControlAnalyse
        '
        Me.LabelControlAnalyse.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControlAnalyse.Appearance.Options.UseFont = True
        Me.LabelControlAnalyse.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControlAnalyse.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControlAnalyse.LineVisible = True
        Me.LabelControlAnalyse.Location = New System.Drawing.Point(428, 147)
        Me.LabelControlAnalyse.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControlAnalyse.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControlAnalyse.Name = "LabelControlAnalyse"
        Me.LabelControlAnalyse.Size = New System.Drawing.Size(357, 24)
        Me.LabelControlAnalyse.TabIndex = 452
        Me.LabelControlAnalyse.Text = "Ziele, Analyse, Strategie"
        Me.LabelControlAnalyse.Visible = False
        '
        'but_AnalyseTextErfassen
        '
        Me.but_AnalyseTextErfassen.Location = New System.Drawing.Point(428, 177)
        Me.but_AnalyseTextErfassen.Name = "but_AnalyseTextErfassen"
        Me.but_AnalyseTextErfassen.Size = New System.Drawing.Size(294, 42)
        Me.but_AnalyseTextErfassen.TabIndex = 451
        Me.but_AnalyseTextErfassen.Text = "Texte erfassen für Analyse"
        Me.but_AnalyseTextErfassen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AnalyseTextErfassen.UseVisualStyleBackColor = True
        Me.but_AnalyseTextErfassen.Visible = False
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(256, 224)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(18, 21)
        Me.Label70.TabIndex = 443
        Me.Label70.Text = "€"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.LineColor = System.Drawing.Color.Gray
        Me.LabelControl12.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl12.LineVisible = True
        Me.LabelControl12.Location = New System.Drawing.Point(20, 197)
        Me.LabelControl12.LookAndFeel.SkinName = "Lilian"
        Me.LabelControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(256, 24)
        Me.LabelControl12.TabIndex = 450
        Me.LabelControl12.Text = "Verlusthinweis  wenn"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(256, 272)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(18, 21)
        Me.Label74.TabIndex = 431
        Me.Label74.Text = "€"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(256, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 21)
        Me.Label5.TabIndex = 445
        Me.Label5.Text = "€"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(256, 248)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(18, 21)
        Me.Label75.TabIndex = 441
        Me.Label75.Text = "%"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.LineColor = System.Drawing.Color.Gray
        Me.LabelControl9.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl9.LineVisible = True
        Me.LabelControl9.Location = New System.Drawing.Point(20, 90)
        Me.LabelControl9.LookAndFeel.SkinName = "Lilian"
        Me.LabelControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(256, 24)
        Me.LabelControl9.TabIndex = 449
        Me.LabelControl9.Text = "Gewinnhinweis  wenn"
        '
        'txtwStopMKurs
        '
        Me.txtwStopMKurs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStopMKurs.Location = New System.Drawing.Point(155, 224)
        Me.txtwStopMKurs.Name = "txtwStopMKurs"
        Me.txtwStopMKurs.Size = New System.Drawing.Size(100, 21)
        Me.txtwStopMKurs.TabIndex = 428
        Me.txtwStopMKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(256, 117)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(20, 21)
        Me.Label22.TabIndex = 444
        Me.Label22.Text = "€"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(17, 224)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(106, 21)
        Me.Label76.TabIndex = 436
        Me.Label76.Text = "Kurs kleiner als"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(17, 248)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(132, 21)
        Me.Label77.TabIndex = 437
        Me.Label77.Text = "Kursverlust größer als"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwStopMGewinn
        '
        Me.txtwStopMGewinn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStopMGewinn.Location = New System.Drawing.Point(155, 272)
        Me.txtwStopMGewinn.Name = "txtwStopMGewinn"
        Me.txtwStopMGewinn.Size = New System.Drawing.Size(100, 21)
        Me.txtwStopMGewinn.TabIndex = 430
        Me.txtwStopMGewinn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(256, 141)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 21)
        Me.Label26.TabIndex = 442
        Me.Label26.Text = "%"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(17, 272)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(106, 21)
        Me.Label78.TabIndex = 440
        Me.Label78.Text = "Verlust größer als"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_VersicherungenRisikoZuO
        '
        Me.but_VersicherungenRisikoZuO.Location = New System.Drawing.Point(561, 92)
        Me.but_VersicherungenRisikoZuO.Name = "but_VersicherungenRisikoZuO"
        Me.but_VersicherungenRisikoZuO.Size = New System.Drawing.Size(161, 42)
        Me.but_VersicherungenRisikoZuO.TabIndex = 434
        Me.but_VersicherungenRisikoZuO.Text = "Risiken den Versicherungsarten zuordnen"
        Me.but_VersicherungenRisikoZuO.UseVisualStyleBackColor = True
        '
        'txtpStopMProzent
        '
        Me.txtpStopMProzent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpStopMProzent.Location = New System.Drawing.Point(155, 248)
        Me.txtpStopMProzent.Name = "txtpStopMProzent"
        Me.txtpStopMProzent.Size = New System.Drawing.Size(100, 21)
        Me.txtpStopMProzent.TabIndex = 429
        Me.txtpStopMProzent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(17, 117)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(117, 21)
        Me.Label29.TabIndex = 435
        Me.Label29.Text = "Kurs größer als"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(17, 141)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(129, 21)
        Me.Label30.TabIndex = 438
        Me.Label30.Text = "Kurszuwachs größer"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl11.LineVisible = True
        Me.LabelControl11.Location = New System.Drawing.Point(20, 66)
        Me.LabelControl11.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(340, 24)
        Me.LabelControl11.TabIndex = 447
        Me.LabelControl11.Text = "Wertpapiere:  Standard-Hinweise"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(17, 165)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(117, 21)
        Me.Label32.TabIndex = 439
        Me.Label32.Text = "Gewinn größer als"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_VersicherungenRisiken
        '
        Me.but_VersicherungenRisiken.Location = New System.Drawing.Point(428, 92)
        Me.but_VersicherungenRisiken.Name = "but_VersicherungenRisiken"
        Me.but_VersicherungenRisiken.Size = New System.Drawing.Size(124, 42)
        Me.but_VersicherungenRisiken.TabIndex = 433
        Me.but_VersicherungenRisiken.Text = "Risiken erfassen"
        Me.but_VersicherungenRisiken.UseVisualStyleBackColor = True
        '
        'txtwStopPKurs
        '
        Me.txtwStopPKurs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStopPKurs.Location = New System.Drawing.Point(155, 117)
        Me.txtwStopPKurs.Name = "txtwStopPKurs"
        Me.txtwStopPKurs.Size = New System.Drawing.Size(100, 21)
        Me.txtwStopPKurs.TabIndex = 425
        Me.txtwStopPKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwStopPGewinn
        '
        Me.txtwStopPGewinn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStopPGewinn.Location = New System.Drawing.Point(155, 165)
        Me.txtwStopPGewinn.Name = "txtwStopPGewinn"
        Me.txtwStopPGewinn.Size = New System.Drawing.Size(100, 21)
        Me.txtwStopPGewinn.TabIndex = 427
        Me.txtwStopPGewinn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_VersicherungenZuO
        '
        Me.but_VersicherungenZuO.Location = New System.Drawing.Point(428, 40)
        Me.but_VersicherungenZuO.Name = "but_VersicherungenZuO"
        Me.but_VersicherungenZuO.Size = New System.Drawing.Size(294, 42)
        Me.but_VersicherungenZuO.TabIndex = 432
        Me.but_VersicherungenZuO.Text = "Zuordnung:  Hauptversicherung - Zusatzabsicherungen"
        Me.but_VersicherungenZuO.UseVisualStyleBackColor = True
        '
        'txtpStopPProzent
        '
        Me.txtpStopPProzent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpStopPProzent.Location = New System.Drawing.Point(155, 141)
        Me.txtpStopPProzent.Name = "txtpStopPProzent"
        Me.txtpStopPProzent.Size = New System.Drawing.Size(100, 21)
        Me.txtpStopPProzent.TabIndex = 426
        Me.txtpStopPProzent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControlVersicherungen
        '
        Me.LabelControlVersicherungen.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControlVersicherungen.Appearance.Options.UseFont = True
        Me.LabelControlVersicherungen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControlVersicherungen.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControlVersicherungen.LineVisible = True
        Me.LabelControlVersicherungen.Location = New System.Drawing.Point(428, 10)
        Me.LabelControlVersicherungen.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControlVersicherungen.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControlVersicherungen.Name = "LabelControlVersicherungen"
        Me.LabelControlVersicherungen.Size = New System.Drawing.Size(357, 24)
        Me.LabelControlVersicherungen.TabIndex = 446
        Me.LabelControlVersicherungen.Text = "Versicherungen"
        '
        'but_WPStops
        '
        Me.but_WPStops.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WPStops.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WPStops.Image = Global.vermoegensbilanz.My.Resources.Resources.saveHS
        Me.but_WPStops.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_WPStops.Location = New System.Drawing.Point(281, 269)
        Me.but_WPStops.Name = "but_WPStops"
        Me.but_WPStops.Size = New System.Drawing.Size(79, 24)
        Me.but_WPStops.TabIndex = 448
        Me.but_WPStops.Text = "Speichern"
        Me.but_WPStops.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_WPStops.UseVisualStyleBackColor = True
        '
        'TP_ProfFirma
        '
        Me.TP_ProfFirma.AutoScroll = True
        Me.TP_ProfFirma.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_ProfFirma.Location = New System.Drawing.Point(4, 24)
        Me.TP_ProfFirma.Name = "TP_ProfFirma"
        Me.TP_ProfFirma.Size = New System.Drawing.Size(821, 539)
        Me.TP_ProfFirma.TabIndex = 2
        Me.TP_ProfFirma.Text = "Report - Firma"
        Me.TP_ProfFirma.UseVisualStyleBackColor = True
        '
        'TP_Datenbank
        '
        Me.TP_Datenbank.AutoScroll = True
        Me.TP_Datenbank.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Datenbank.Controls.Add(Me.but_Dokumentenverzeichnis2)
        Me.TP_Datenbank.Controls.Add(Me.but_DB_Verzeichnis)
        Me.TP_Datenbank.Controls.Add(Me.But_SQLDateiEinlesen)
        Me.TP_Datenbank.Controls.Add(Me.but_DBExportOhneDaten)
        Me.TP_Datenbank.Controls.Add(Me.Lbl_DBPfadAktuell)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl8)
        Me.TP_Datenbank.Controls.Add(Me.but_PfadLoeschen)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl6)
        Me.TP_Datenbank.Controls.Add(Me.lbl_PfadDatenbank)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl5)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl4)
        Me.TP_Datenbank.Controls.Add(Me.Label3)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl3)
        Me.TP_Datenbank.Controls.Add(Me.Label16)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl1)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl7)
        Me.TP_Datenbank.Controls.Add(Me.Label37)
        Me.TP_Datenbank.Controls.Add(Me.Label6)
        Me.TP_Datenbank.Controls.Add(Me.But_SQL)
        Me.TP_Datenbank.Controls.Add(Me.But_dbloeschen)
        Me.TP_Datenbank.Controls.Add(Me.LabelControl2)
        Me.TP_Datenbank.Controls.Add(Me.But_PfadDatenbank)
        Me.TP_Datenbank.Controls.Add(Me.But_DBImport)
        Me.TP_Datenbank.Controls.Add(Me.But_DBsichern)
        Me.TP_Datenbank.Controls.Add(Me.But_DBexport)
        Me.TP_Datenbank.Controls.Add(Me.but_ReorgDatenLoeschen)
        Me.TP_Datenbank.Controls.Add(Me.but_komprimieren)
        Me.TP_Datenbank.Location = New System.Drawing.Point(4, 24)
        Me.TP_Datenbank.Name = "TP_Datenbank"
        Me.TP_Datenbank.Size = New System.Drawing.Size(821, 539)
        Me.TP_Datenbank.TabIndex = 3
        Me.TP_Datenbank.Text = "Datenbank"
        '
        'but_Dokumentenverzeichnis2
        '
        Me.but_Dokumentenverzeichnis2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Dokumentenverzeichnis2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Dokumentenverzeichnis2.Location = New System.Drawing.Point(415, 462)
        Me.but_Dokumentenverzeichnis2.Name = "but_Dokumentenverzeichnis2"
        Me.but_Dokumentenverzeichnis2.Size = New System.Drawing.Size(114, 50)
        Me.but_Dokumentenverzeichnis2.TabIndex = 119
        Me.but_Dokumentenverzeichnis2.Text = "Dokumenten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "verzeichnis"
        Me.but_Dokumentenverzeichnis2.UseVisualStyleBackColor = True
        '
        'but_DB_Verzeichnis
        '
        Me.but_DB_Verzeichnis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DB_Verzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_DB_Verzeichnis.Location = New System.Drawing.Point(312, 462)
        Me.but_DB_Verzeichnis.Name = "but_DB_Verzeichnis"
        Me.but_DB_Verzeichnis.Size = New System.Drawing.Size(97, 50)
        Me.but_DB_Verzeichnis.TabIndex = 118
        Me.but_DB_Verzeichnis.Text = "Datenbank- verzeichnis"
        Me.but_DB_Verzeichnis.UseVisualStyleBackColor = True
        '
        'But_SQLDateiEinlesen
        '
        Me.But_SQLDateiEinlesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SQLDateiEinlesen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.But_SQLDateiEinlesen.Location = New System.Drawing.Point(535, 462)
        Me.But_SQLDateiEinlesen.Name = "But_SQLDateiEinlesen"
        Me.But_SQLDateiEinlesen.Size = New System.Drawing.Size(107, 50)
        Me.But_SQLDateiEinlesen.TabIndex = 117
        Me.But_SQLDateiEinlesen.Text = "SQL-Datei einlesen"
        Me.But_SQLDateiEinlesen.UseVisualStyleBackColor = True
        '
        'but_DBExportOhneDaten
        '
        Me.but_DBExportOhneDaten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DBExportOhneDaten.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_DBExportOhneDaten.Location = New System.Drawing.Point(156, 368)
        Me.but_DBExportOhneDaten.Name = "but_DBExportOhneDaten"
        Me.but_DBExportOhneDaten.Size = New System.Drawing.Size(77, 50)
        Me.but_DBExportOhneDaten.TabIndex = 116
        Me.but_DBExportOhneDaten.Text = "ohne Daten zur Fehler- diagnose"
        Me.but_DBExportOhneDaten.UseVisualStyleBackColor = True
        '
        'Lbl_DBPfadAktuell
        '
        Me.Lbl_DBPfadAktuell.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_DBPfadAktuell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_DBPfadAktuell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DBPfadAktuell.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_DBPfadAktuell.Location = New System.Drawing.Point(20, 34)
        Me.Lbl_DBPfadAktuell.Name = "Lbl_DBPfadAktuell"
        Me.Lbl_DBPfadAktuell.Size = New System.Drawing.Size(772, 20)
        Me.Lbl_DBPfadAktuell.TabIndex = 94
        Me.Lbl_DBPfadAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl8.LineVisible = True
        Me.LabelControl8.Location = New System.Drawing.Point(20, 10)
        Me.LabelControl8.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(772, 24)
        Me.LabelControl8.TabIndex = 115
        Me.LabelControl8.Text = "Pfad zur Datenbank"
        '
        'but_PfadLoeschen
        '
        Me.but_PfadLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PfadLoeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PfadLoeschen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_PfadLoeschen.Location = New System.Drawing.Point(209, 183)
        Me.but_PfadLoeschen.Name = "but_PfadLoeschen"
        Me.but_PfadLoeschen.Size = New System.Drawing.Size(116, 25)
        Me.but_PfadLoeschen.TabIndex = 97
        Me.but_PfadLoeschen.Text = "lokaler Standardpfad "
        Me.but_PfadLoeschen.UseVisualStyleBackColor = True
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl6.LineVisible = True
        Me.LabelControl6.Location = New System.Drawing.Point(20, 66)
        Me.LabelControl6.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(772, 24)
        Me.LabelControl6.TabIndex = 114
        Me.LabelControl6.Text = "Pfad zur Datenbank ändern"
        '
        'lbl_PfadDatenbank
        '
        Me.lbl_PfadDatenbank.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_PfadDatenbank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PfadDatenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PfadDatenbank.ForeColor = System.Drawing.Color.Navy
        Me.lbl_PfadDatenbank.Location = New System.Drawing.Point(20, 150)
        Me.lbl_PfadDatenbank.Name = "lbl_PfadDatenbank"
        Me.lbl_PfadDatenbank.Size = New System.Drawing.Size(772, 30)
        Me.lbl_PfadDatenbank.TabIndex = 95
        Me.lbl_PfadDatenbank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl5.LineVisible = True
        Me.LabelControl5.Location = New System.Drawing.Point(20, 338)
        Me.LabelControl5.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(213, 24)
        Me.LabelControl5.TabIndex = 113
        Me.LabelControl5.Text = "Datenbank verschlüsselt exportieren"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl4.LineVisible = True
        Me.LabelControl4.Location = New System.Drawing.Point(20, 432)
        Me.LabelControl4.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(213, 24)
        Me.LabelControl4.TabIndex = 112
        Me.LabelControl4.Text = "Datenbank importieren"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(771, 70)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl3.LineVisible = True
        Me.LabelControl3.Location = New System.Drawing.Point(20, 243)
        Me.LabelControl3.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(213, 24)
        Me.LabelControl3.TabIndex = 111
        Me.LabelControl3.Text = "Datenbank manuell sichern"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(426, 437)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(216, 12)
        Me.Label16.TabIndex = 103
        Me.Label16.Text = "Vorsicht, nur auf Anweisung ausführen!"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl1.LineVisible = True
        Me.LabelControl1.Location = New System.Drawing.Point(312, 338)
        Me.LabelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(330, 24)
        Me.LabelControl1.TabIndex = 109
        Me.LabelControl1.Text = "Datenbank reorganisieren"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl7.LineVisible = True
        Me.LabelControl7.Location = New System.Drawing.Point(312, 243)
        Me.LabelControl7.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(330, 24)
        Me.LabelControl7.TabIndex = 108
        Me.LabelControl7.Text = "Datenbank komprimieren"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(309, 368)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(227, 58)
        Me.Label37.TabIndex = 102
        Me.Label37.Text = "Löscht Wertpapiere mit Kurse u. Splitdaten, Vertragspartner und Dokumente aus der" & _
            " Datenbank, wenn diese nicht mehr genutzt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(309, 273)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(220, 59)
        Me.Label6.TabIndex = 99
        Me.Label6.Text = "Zur Komprimierung der Datenbank darf kein anderer User das Programm nutzen. Es wi" & _
            "rd empfohlen, die Datenbank vorher zu sichern."
        '
        'But_SQL
        '
        Me.But_SQL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SQL.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.But_SQL.Location = New System.Drawing.Point(695, 273)
        Me.But_SQL.Name = "But_SQL"
        Me.But_SQL.Size = New System.Drawing.Size(97, 50)
        Me.But_SQL.TabIndex = 107
        Me.But_SQL.Text = "SQL"
        Me.But_SQL.UseVisualStyleBackColor = True
        '
        'But_dbloeschen
        '
        Me.But_dbloeschen.Location = New System.Drawing.Point(695, 368)
        Me.But_dbloeschen.Name = "But_dbloeschen"
        Me.But_dbloeschen.Size = New System.Drawing.Size(97, 50)
        Me.But_dbloeschen.TabIndex = 100
        Me.But_dbloeschen.Text = "Datenbankinhalt komplett loeschen"
        Me.But_dbloeschen.UseVisualStyleBackColor = True
        Me.But_dbloeschen.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl2.LineVisible = True
        Me.LabelControl2.Location = New System.Drawing.Point(312, 432)
        Me.LabelControl2.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(330, 24)
        Me.LabelControl2.TabIndex = 110
        Me.LabelControl2.Text = "Datenbank direkt"
        '
        'But_PfadDatenbank
        '
        Me.But_PfadDatenbank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_PfadDatenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_PfadDatenbank.Image = Global.vermoegensbilanz.My.Resources.Resources.database_link
        Me.But_PfadDatenbank.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.But_PfadDatenbank.Location = New System.Drawing.Point(20, 183)
        Me.But_PfadDatenbank.Name = "But_PfadDatenbank"
        Me.But_PfadDatenbank.Size = New System.Drawing.Size(183, 25)
        Me.But_PfadDatenbank.TabIndex = 93
        Me.But_PfadDatenbank.Text = "Pfad zur Datenbank festlegen "
        Me.But_PfadDatenbank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_PfadDatenbank.UseVisualStyleBackColor = True
        '
        'But_DBImport
        '
        Me.But_DBImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_DBImport.Image = Global.vermoegensbilanz.My.Resources.Resources.database_refresh
        Me.But_DBImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_DBImport.Location = New System.Drawing.Point(18, 462)
        Me.But_DBImport.Name = "But_DBImport"
        Me.But_DBImport.Size = New System.Drawing.Size(215, 50)
        Me.But_DBImport.TabIndex = 106
        Me.But_DBImport.Text = "gesicherte oder exportierte " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenbank wiederherstellen"
        Me.But_DBImport.UseVisualStyleBackColor = True
        '
        'But_DBsichern
        '
        Me.But_DBsichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_DBsichern.Image = Global.vermoegensbilanz.My.Resources.Resources.database_save
        Me.But_DBsichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_DBsichern.Location = New System.Drawing.Point(18, 273)
        Me.But_DBsichern.Name = "But_DBsichern"
        Me.But_DBsichern.Size = New System.Drawing.Size(215, 50)
        Me.But_DBsichern.TabIndex = 104
        Me.But_DBsichern.Text = "Datenbank manuell sichern"
        Me.But_DBsichern.UseVisualStyleBackColor = True
        '
        'But_DBexport
        '
        Me.But_DBexport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_DBexport.Image = Global.vermoegensbilanz.My.Resources.Resources.database_go
        Me.But_DBexport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_DBexport.Location = New System.Drawing.Point(20, 368)
        Me.But_DBexport.Name = "But_DBexport"
        Me.But_DBexport.Size = New System.Drawing.Size(130, 50)
        Me.But_DBexport.TabIndex = 105
        Me.But_DBexport.Text = "Datenbank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "exportieren"
        Me.But_DBexport.UseVisualStyleBackColor = True
        '
        'but_ReorgDatenLoeschen
        '
        Me.but_ReorgDatenLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ReorgDatenLoeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.database_gear
        Me.but_ReorgDatenLoeschen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_ReorgDatenLoeschen.Location = New System.Drawing.Point(535, 368)
        Me.but_ReorgDatenLoeschen.Name = "but_ReorgDatenLoeschen"
        Me.but_ReorgDatenLoeschen.Size = New System.Drawing.Size(107, 50)
        Me.but_ReorgDatenLoeschen.TabIndex = 101
        Me.but_ReorgDatenLoeschen.Text = "ungenutzte " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Daten löschen"
        Me.but_ReorgDatenLoeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_ReorgDatenLoeschen.UseVisualStyleBackColor = True
        '
        'but_komprimieren
        '
        Me.but_komprimieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_komprimieren.Image = Global.vermoegensbilanz.My.Resources.Resources.database_gear
        Me.but_komprimieren.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.but_komprimieren.Location = New System.Drawing.Point(535, 273)
        Me.but_komprimieren.Name = "but_komprimieren"
        Me.but_komprimieren.Size = New System.Drawing.Size(107, 50)
        Me.but_komprimieren.TabIndex = 98
        Me.but_komprimieren.Text = "Datenbank komprimieren und reparieren"
        Me.but_komprimieren.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_komprimieren.UseVisualStyleBackColor = True
        '
        'TP_Registrierung
        '
        Me.TP_Registrierung.AutoScroll = True
        Me.TP_Registrierung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Registrierung.Controls.Add(Me.LabelControl16)
        Me.TP_Registrierung.Controls.Add(Me.lbl_Lizenz1)
        Me.TP_Registrierung.Controls.Add(Me.LabelControl15)
        Me.TP_Registrierung.Controls.Add(Me.but_RegDialog)
        Me.TP_Registrierung.Controls.Add(Me.Label8)
        Me.TP_Registrierung.Location = New System.Drawing.Point(4, 24)
        Me.TP_Registrierung.Name = "TP_Registrierung"
        Me.TP_Registrierung.Size = New System.Drawing.Size(821, 539)
        Me.TP_Registrierung.TabIndex = 4
        Me.TP_Registrierung.Text = "Registrierung / Lizenz"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl16.LineVisible = True
        Me.LabelControl16.Location = New System.Drawing.Point(20, 176)
        Me.LabelControl16.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(772, 24)
        Me.LabelControl16.TabIndex = 117
        Me.LabelControl16.Text = "Programm freischalten"
        '
        'lbl_Lizenz1
        '
        Me.lbl_Lizenz1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Lizenz1.Location = New System.Drawing.Point(21, 37)
        Me.lbl_Lizenz1.Name = "lbl_Lizenz1"
        Me.lbl_Lizenz1.Size = New System.Drawing.Size(398, 132)
        Me.lbl_Lizenz1.TabIndex = 1
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl15.LineVisible = True
        Me.LabelControl15.Location = New System.Drawing.Point(20, 10)
        Me.LabelControl15.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(772, 24)
        Me.LabelControl15.TabIndex = 116
        Me.LabelControl15.Text = "Das Programm ist lizenziert für"
        '
        'but_RegDialog
        '
        Me.but_RegDialog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RegDialog.Location = New System.Drawing.Point(267, 207)
        Me.but_RegDialog.Name = "but_RegDialog"
        Me.but_RegDialog.Size = New System.Drawing.Size(145, 39)
        Me.but_RegDialog.TabIndex = 0
        Me.but_RegDialog.Text = "Programm registrieren"
        Me.but_RegDialog.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(240, 39)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Sie haben Ihren Lizenzkey / Freischaltschlüssel erhalten:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_Pruefungen
        '
        Me.TP_Pruefungen.AutoScroll = True
        Me.TP_Pruefungen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Pruefungen.Controls.Add(Me.but_Benutzerlog)
        Me.TP_Pruefungen.Controls.Add(Me.but_NetzwerkInternet)
        Me.TP_Pruefungen.Controls.Add(Me.but_weitere_Pruefungen)
        Me.TP_Pruefungen.Controls.Add(Me.but_Wertpapiere_Prufen)
        Me.TP_Pruefungen.Controls.Add(Me.LabelControl26)
        Me.TP_Pruefungen.Controls.Add(Me.but_SendErrorlog)
        Me.TP_Pruefungen.Controls.Add(Me.but_Fondssparvertraege)
        Me.TP_Pruefungen.Controls.Add(Me.LabelControl14)
        Me.TP_Pruefungen.Controls.Add(Me.but_Datenbankverzeichnis)
        Me.TP_Pruefungen.Controls.Add(Me.but_Dokumentenverzeichnis)
        Me.TP_Pruefungen.Controls.Add(Me.LabelControl13)
        Me.TP_Pruefungen.Controls.Add(Me.Label11)
        Me.TP_Pruefungen.Controls.Add(Me.but_Alleinerziehende)
        Me.TP_Pruefungen.Controls.Add(Me.but_Dokumente_Pruefen)
        Me.TP_Pruefungen.Location = New System.Drawing.Point(4, 24)
        Me.TP_Pruefungen.Name = "TP_Pruefungen"
        Me.TP_Pruefungen.Size = New System.Drawing.Size(821, 539)
        Me.TP_Pruefungen.TabIndex = 5
        Me.TP_Pruefungen.Text = "Überprüfungen"
        '
        'but_Benutzerlog
        '
        Me.but_Benutzerlog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Benutzerlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Benutzerlog.Location = New System.Drawing.Point(591, 54)
        Me.but_Benutzerlog.Name = "but_Benutzerlog"
        Me.but_Benutzerlog.Size = New System.Drawing.Size(160, 40)
        Me.but_Benutzerlog.TabIndex = 102
        Me.but_Benutzerlog.Text = "Benutzerverwaltung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(nur für peldaRio)"
        Me.but_Benutzerlog.UseVisualStyleBackColor = True
        '
        'but_NetzwerkInternet
        '
        Me.but_NetzwerkInternet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NetzwerkInternet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NetzwerkInternet.Location = New System.Drawing.Point(187, 146)
        Me.but_NetzwerkInternet.Name = "but_NetzwerkInternet"
        Me.but_NetzwerkInternet.Size = New System.Drawing.Size(160, 40)
        Me.but_NetzwerkInternet.TabIndex = 101
        Me.but_NetzwerkInternet.Text = "Netzwerkverbindung Internetverbindung"
        Me.but_NetzwerkInternet.UseVisualStyleBackColor = True
        '
        'but_weitere_Pruefungen
        '
        Me.but_weitere_Pruefungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weitere_Pruefungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_weitere_Pruefungen.Location = New System.Drawing.Point(21, 146)
        Me.but_weitere_Pruefungen.Name = "but_weitere_Pruefungen"
        Me.but_weitere_Pruefungen.Size = New System.Drawing.Size(160, 40)
        Me.but_weitere_Pruefungen.TabIndex = 100
        Me.but_weitere_Pruefungen.Text = "weitere Prüfungen"
        Me.but_weitere_Pruefungen.UseVisualStyleBackColor = True
        '
        'but_Wertpapiere_Prufen
        '
        Me.but_Wertpapiere_Prufen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Wertpapiere_Prufen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Wertpapiere_Prufen.Location = New System.Drawing.Point(187, 100)
        Me.but_Wertpapiere_Prufen.Name = "but_Wertpapiere_Prufen"
        Me.but_Wertpapiere_Prufen.Size = New System.Drawing.Size(160, 40)
        Me.but_Wertpapiere_Prufen.TabIndex = 99
        Me.but_Wertpapiere_Prufen.Text = "Wertpapiere prüfen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenbankverknüpfungen"
        Me.but_Wertpapiere_Prufen.UseVisualStyleBackColor = True
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl26.LineVisible = True
        Me.LabelControl26.Location = New System.Drawing.Point(425, 10)
        Me.LabelControl26.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(330, 24)
        Me.LabelControl26.TabIndex = 98
        Me.LabelControl26.Text = "Systeminformationen, Fehler"
        '
        'but_SendErrorlog
        '
        Me.but_SendErrorlog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SendErrorlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_SendErrorlog.Location = New System.Drawing.Point(425, 54)
        Me.but_SendErrorlog.Name = "but_SendErrorlog"
        Me.but_SendErrorlog.Size = New System.Drawing.Size(160, 40)
        Me.but_SendErrorlog.TabIndex = 97
        Me.but_SendErrorlog.Text = "Systeminformationen und Error.log anzeigen"
        Me.but_SendErrorlog.UseVisualStyleBackColor = True
        '
        'but_Fondssparvertraege
        '
        Me.but_Fondssparvertraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Fondssparvertraege.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Fondssparvertraege.Location = New System.Drawing.Point(21, 100)
        Me.but_Fondssparvertraege.Name = "but_Fondssparvertraege"
        Me.but_Fondssparvertraege.Size = New System.Drawing.Size(160, 40)
        Me.but_Fondssparvertraege.TabIndex = 96
        Me.but_Fondssparvertraege.Text = "Fondssparverträge" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Schlüssel prüfen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.but_Fondssparvertraege.UseVisualStyleBackColor = True
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl14.LineVisible = True
        Me.LabelControl14.Location = New System.Drawing.Point(425, 165)
        Me.LabelControl14.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(330, 24)
        Me.LabelControl14.TabIndex = 95
        Me.LabelControl14.Text = "Verzeichnisse öffnen"
        '
        'but_Datenbankverzeichnis
        '
        Me.but_Datenbankverzeichnis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Datenbankverzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Datenbankverzeichnis.Location = New System.Drawing.Point(425, 195)
        Me.but_Datenbankverzeichnis.Name = "but_Datenbankverzeichnis"
        Me.but_Datenbankverzeichnis.Size = New System.Drawing.Size(160, 40)
        Me.but_Datenbankverzeichnis.TabIndex = 93
        Me.but_Datenbankverzeichnis.Text = "Datenbankverzeichnis"
        Me.but_Datenbankverzeichnis.UseVisualStyleBackColor = True
        '
        'but_Dokumentenverzeichnis
        '
        Me.but_Dokumentenverzeichnis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Dokumentenverzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Dokumentenverzeichnis.Location = New System.Drawing.Point(592, 195)
        Me.but_Dokumentenverzeichnis.Name = "but_Dokumentenverzeichnis"
        Me.but_Dokumentenverzeichnis.Size = New System.Drawing.Size(160, 40)
        Me.but_Dokumentenverzeichnis.TabIndex = 94
        Me.but_Dokumentenverzeichnis.Text = "Dokumentenverzeichnis"
        Me.but_Dokumentenverzeichnis.UseVisualStyleBackColor = True
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.LabelControl13.LineVisible = True
        Me.LabelControl13.Location = New System.Drawing.Point(20, 10)
        Me.LabelControl13.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(330, 24)
        Me.LabelControl13.TabIndex = 92
        Me.LabelControl13.Text = "Prüfungen"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 16)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "Diverse Datenbank- und Datei-Prüfungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'but_Alleinerziehende
        '
        Me.but_Alleinerziehende.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Alleinerziehende.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Alleinerziehende.Location = New System.Drawing.Point(21, 54)
        Me.but_Alleinerziehende.Name = "but_Alleinerziehende"
        Me.but_Alleinerziehende.Size = New System.Drawing.Size(160, 40)
        Me.but_Alleinerziehende.TabIndex = 90
        Me.but_Alleinerziehende.Text = "Dateizuordnung prüfen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bei keiner 2.Person, mit Kind"
        Me.but_Alleinerziehende.UseVisualStyleBackColor = True
        '
        'but_Dokumente_Pruefen
        '
        Me.but_Dokumente_Pruefen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Dokumente_Pruefen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Dokumente_Pruefen.Location = New System.Drawing.Point(187, 54)
        Me.but_Dokumente_Pruefen.Name = "but_Dokumente_Pruefen"
        Me.but_Dokumente_Pruefen.Size = New System.Drawing.Size(160, 40)
        Me.but_Dokumente_Pruefen.TabIndex = 89
        Me.but_Dokumente_Pruefen.Text = "Dokumente überprüfen"
        Me.but_Dokumente_Pruefen.UseVisualStyleBackColor = True
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(829, 40)
        Me.PanelUEBS.TabIndex = 6
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(671, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Einstellungen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 218
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_Testversion)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 607)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(829, 40)
        Me.Panel_unten.TabIndex = 219
        '
        'but_Testversion
        '
        Me.but_Testversion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Testversion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Testversion.Location = New System.Drawing.Point(765, 8)
        Me.but_Testversion.Name = "but_Testversion"
        Me.but_Testversion.Size = New System.Drawing.Size(56, 25)
        Me.but_Testversion.TabIndex = 96
        Me.but_Testversion.Text = "Spezial"
        Me.but_Testversion.UseVisualStyleBackColor = True
        '
        'Form_Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(829, 647)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.Name = "Form_Einstellungen"
        Me.Text = "Einstellungen"
        Me.TabControl1.ResumeLayout(False)
        Me.TP_APEinstellungen.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.PanelSeitenaufruf.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TP_AllgEinstellungen.ResumeLayout(False)
        CType(Me.numi_zipVers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_KopfFussEinzDiagramme.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Haushaltsbuch.ResumeLayout(False)
        Me.Panel_Haushaltsbuch.PerformLayout()
        Me.Panel_Zugangspasswort.ResumeLayout(False)
        Me.Panel_Datensicherung.ResumeLayout(False)
        Me.Panel_Datensicherung.PerformLayout()
        CType(Me.num_xProgStartsDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDaten.ResumeLayout(False)
        Me.TabPageDaten.PerformLayout()
        CType(Me.num_Termine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_Datenbank.ResumeLayout(False)
        Me.TP_Registrierung.ResumeLayout(False)
        Me.TP_Pruefungen.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel_unten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
