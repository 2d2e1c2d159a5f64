Partial Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

    Friend WithEvents but_speichern As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents Lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents lbl_GVrealisiert As System.Windows.Forms.Label
    Friend WithEvents lbl_Stueck_Verkauft As System.Windows.Forms.Label
    Friend WithEvents Label_GV_Verkauft As System.Windows.Forms.Label
    Friend WithEvents ToolTipControllerSofort As DevExpress.Utils.ToolTipController
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageKV1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_KVE_Liste As System.Windows.Forms.TabPage
    Friend WithEvents LabelfifoBalken3 As System.Windows.Forms.Label
    Friend WithEvents LabelfifoBalken2 As System.Windows.Forms.Label
    Friend WithEvents LabelfifoBalken1 As System.Windows.Forms.Label
    Friend WithEvents LabelErfolg As System.Windows.Forms.Label
    Friend WithEvents LabelKauf As System.Windows.Forms.Label
    Friend WithEvents LabelErtraege As System.Windows.Forms.Label
    Friend WithEvents LabelVerkauf As System.Windows.Forms.Label
    Friend WithEvents DGV_KaufVerkauf As System.Windows.Forms.DataGridView
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TabPageChart As System.Windows.Forms.TabPage
    Friend WithEvents PanelEinstlg As System.Windows.Forms.Panel
    Friend WithEvents rad_2Mon As System.Windows.Forms.RadioButton
    Friend WithEvents but_aktualisieren As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Rad_Basis_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Basis_automatisch As System.Windows.Forms.RadioButton
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents rad_10J As System.Windows.Forms.RadioButton
    Friend WithEvents rad_5J As System.Windows.Forms.RadioButton
    Friend WithEvents rad_3J As System.Windows.Forms.RadioButton
    Friend WithEvents rad_2J As System.Windows.Forms.RadioButton
    Friend WithEvents rad_1J As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Alles As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents rad_Chart_GV As System.Windows.Forms.RadioButton
    Friend WithEvents rad_ChartKurse As System.Windows.Forms.RadioButton
    Friend WithEvents rad_ChartWert As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_ChartStueck As System.Windows.Forms.RadioButton
    Friend WithEvents TabPageWP1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageWP2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageInternet As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ContextMenuStrip_Kurse As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KMI_KursAendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KMI_KursNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KMI_KursLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_StopHinweis As System.Windows.Forms.Label

    'Wird vom Windows Form-Designer benötigt.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series("Series 1", DevExpress.XtraCharts.ViewType.Line)
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series("Series 2", DevExpress.XtraCharts.ViewType.Line)
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series("Series 3", DevExpress.XtraCharts.ViewType.Line)
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series("Series 4", DevExpress.XtraCharts.ViewType.Line)
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series("Umsatz", DevExpress.XtraCharts.ViewType.Bar)
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series("Linie2", DevExpress.XtraCharts.ViewType.Line)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_Uebs = New System.Windows.Forms.Label()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.but_loeschen = New System.Windows.Forms.Button()
        Me.but_KontoAufloesen = New System.Windows.Forms.Button()
        Me.but_Depotuebertrag = New System.Windows.Forms.Button()
        Me.But_Report = New System.Windows.Forms.Button()
        Me.but_ReportKVE_Chrono2 = New System.Windows.Forms.Button()
        Me.But_ReportDesign = New System.Windows.Forms.Button()
        Me.But_RepDesign = New System.Windows.Forms.Button()
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox()
        Me.but_speichern = New System.Windows.Forms.Button()
        Me.but_ok = New System.Windows.Forms.Button()
        Me.but_abbrechen = New System.Windows.Forms.Button()
        Me.TabPageKV1 = New System.Windows.Forms.TabPage()
        Me.TabPage_KVE_Liste = New System.Windows.Forms.TabPage()
        Me.TabPageWP1 = New System.Windows.Forms.TabPage()
        Me.TabPageWP2 = New System.Windows.Forms.TabPage()
        Me.TabPageKurse = New System.Windows.Forms.TabPage()
        Me.TabPageChart = New System.Windows.Forms.TabPage()
        Me.TabPageInternet = New System.Windows.Forms.TabPage()
        Me.TabPageDokumente = New System.Windows.Forms.TabPage()
        Me.TabPageInformationen = New System.Windows.Forms.TabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.lbl_StueckBestand = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.lbl_Einstandskurs = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.lbl_aktKurs = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.lbl_VeraenderungKurs = New System.Windows.Forms.Label()
        Me.LabelGewinnschw = New System.Windows.Forms.Label()
        Me.lbl_Gewinnschwelle = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.lbl_Stueck_Verkauft = New System.Windows.Forms.Label()
        Me.lbl_Kurs_Veraenderung_Proz = New System.Windows.Forms.Label()
        Me.PanelWaehrung = New System.Windows.Forms.Panel()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.LabelWhrg = New System.Windows.Forms.Label()
        Me.lbl_EinstandskursWaehrung = New System.Windows.Forms.Label()
        Me.lbl_aktWaehrungskurs = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lbl_VeraenderungWaehrungsKurs = New System.Windows.Forms.Label()
        Me.lbl_Waehrungskurs_Veraenderung_Proz = New System.Windows.Forms.Label()
        Me.PanelAktKurs1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbldKursdatum = New System.Windows.Forms.Label()
        Me.lblpAktKurs = New System.Windows.Forms.Label()
        Me.labelW2 = New System.Windows.Forms.Label()
        Me.but_Kurs_aendern = New System.Windows.Forms.Button()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelMitSp = New System.Windows.Forms.Label()
        Me.lbl_Investiert = New System.Windows.Forms.Label()
        Me.label_stand1a = New System.Windows.Forms.Label()
        Me.label_stand1b = New System.Windows.Forms.Label()
        Me.LabelKursGV = New System.Windows.Forms.Label()
        Me.lbl_GVKurs = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Lbl_WPKurs_GV = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Lbl_DevKurs_GV = New System.Windows.Forms.Label()
        Me.Label_Ertrag = New System.Windows.Forms.Label()
        Me.lbl_ErtragBestand = New System.Windows.Forms.Label()
        Me.LabelKaufSpesen = New System.Windows.Forms.Label()
        Me.lbl_KaufSpesen = New System.Windows.Forms.Label()
        Me.LabelvslVSpesen = New System.Windows.Forms.Label()
        Me.lbl_voraussVSpesen = New System.Windows.Forms.Label()
        Me.Label_SteuernMax = New System.Windows.Forms.Label()
        Me.lbl_voraussSteuernBestand = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_GV = New System.Windows.Forms.Label()
        Me.label_stand2a = New System.Windows.Forms.Label()
        Me.label_stand2b = New System.Windows.Forms.Label()
        Me.label_stand3a = New System.Windows.Forms.Label()
        Me.label_stand3b = New System.Windows.Forms.Label()
        Me.lbl_GVProz = New System.Windows.Forms.Label()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.Label_GV_Verkauft = New System.Windows.Forms.Label()
        Me.lbl_GVrealisiert = New System.Windows.Forms.Label()
        Me.Label_GV_Gesamt = New System.Windows.Forms.Label()
        Me.lbl_GVGesamt = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_RenditeGesamt = New System.Windows.Forms.Label()
        Me.LabelFaelligesWP = New System.Windows.Forms.Label()
        Me.lbl_StopHinweis = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LabelKauf = New System.Windows.Forms.Label()
        Me.LabelErtraege = New System.Windows.Forms.Label()
        Me.LabelVerkauf = New System.Windows.Forms.Label()
        Me.LabelErfolg = New System.Windows.Forms.Label()
        Me.LabelfifoBalken1 = New System.Windows.Forms.Label()
        Me.LabelfifoBalken2 = New System.Windows.Forms.Label()
        Me.LabelfifoBalken3 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.DGV_KaufVerkauf = New System.Windows.Forms.DataGridView()
        Me.but_KVKaufNeu = New System.Windows.Forms.Button()
        Me.but_KVVerkaufNeu = New System.Windows.Forms.Button()
        Me.but_KVaendern = New System.Windows.Forms.Button()
        Me.but_KVloeschen = New System.Windows.Forms.Button()
        Me.but_Endfaelligkeit = New System.Windows.Forms.Button()
        Me.but_ErtragThesauFonds = New System.Windows.Forms.Button()
        Me.Label_Ertraege = New System.Windows.Forms.Label()
        Me.DGV_Ertraege = New System.Windows.Forms.DataGridView()
        Me.but_ErtragNeu = New System.Windows.Forms.Button()
        Me.but_ErtragAendern = New System.Windows.Forms.Button()
        Me.but_ErtragLoeschen = New System.Windows.Forms.Button()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LabelDepotNr = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Com_Portfolio = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.comiVerwendung = New System.Windows.Forms.ComboBox()
        Me.but_VwzDetails = New System.Windows.Forms.Button()
        Me.lbl_VerwendungText = New System.Windows.Forms.Label()
        Me.LabelSicherheit = New System.Windows.Forms.Label()
        Me.ComiRating = New System.Windows.Forms.ComboBox()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdGesperrtBis = New System.Windows.Forms.TextBox()
        Me.labelGesperrtBis = New System.Windows.Forms.Label()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txt_Memo = New System.Windows.Forms.TextBox()
        Me.GroupControlStop = New DevExpress.XtraEditors.GroupControl()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Verlusthinweis = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtwStopPKurs = New System.Windows.Forms.TextBox()
        Me.LabelWhrgStop1 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtpStopPProzent = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtwStopPGewinn = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtwStopMKurs = New System.Windows.Forms.TextBox()
        Me.LabelWhrgStop2 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtpStopMProzent = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtwStopMGewinn = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.GroupControlHistKurse = New DevExpress.XtraEditors.GroupControl()
        Me.DGV_Kurse = New System.Windows.Forms.DataGridView()
        Me.but_KursNeu = New System.Windows.Forms.Button()
        Me.but_KursAendern = New System.Windows.Forms.Button()
        Me.but_KursLoeschen = New System.Windows.Forms.Button()
        Me.but_KurseLoeschen = New System.Windows.Forms.Button()
        Me.but_KurseNeuEinlesen = New System.Windows.Forms.Button()
        Me.but_HistKursimport = New System.Windows.Forms.Button()
        Me.but_HistKurs_ImportEinstellungen = New System.Windows.Forms.Button()
        Me.GroupControlWaeKurse = New DevExpress.XtraEditors.GroupControl()
        Me.DGV_WKurse = New System.Windows.Forms.DataGridView()
        Me.but_WKursNeu = New System.Windows.Forms.Button()
        Me.but_WKursAendern = New System.Windows.Forms.Button()
        Me.but_WKursLoeschen = New System.Windows.Forms.Button()
        Me.but_HistWKursimport = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupControlSplits = New DevExpress.XtraEditors.GroupControl()
        Me.DGV_Splits = New System.Windows.Forms.DataGridView()
        Me.but_Split = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.PanelEinstlg = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rad_ChartKurse = New System.Windows.Forms.RadioButton()
        Me.Rad_ChartStueck = New System.Windows.Forms.RadioButton()
        Me.rad_ChartWert = New System.Windows.Forms.RadioButton()
        Me.rad_Chart_GV = New System.Windows.Forms.RadioButton()
        Me.rad_ChartWaehrung = New System.Windows.Forms.RadioButton()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rad_2Mon = New System.Windows.Forms.RadioButton()
        Me.rad_6Mon = New System.Windows.Forms.RadioButton()
        Me.rad_1J = New System.Windows.Forms.RadioButton()
        Me.rad_2J = New System.Windows.Forms.RadioButton()
        Me.rad_3J = New System.Windows.Forms.RadioButton()
        Me.rad_5J = New System.Windows.Forms.RadioButton()
        Me.rad_10J = New System.Windows.Forms.RadioButton()
        Me.rad_Alles = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PanelChartTyp = New System.Windows.Forms.Panel()
        Me.rad_ALinie = New System.Windows.Forms.RadioButton()
        Me.rad_AStock = New System.Windows.Forms.RadioButton()
        Me.rad_ACandle = New System.Windows.Forms.RadioButton()
        Me.rad_ARangeBar = New System.Windows.Forms.RadioButton()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Rad_Basis_0 = New System.Windows.Forms.RadioButton()
        Me.Rad_Basis_automatisch = New System.Windows.Forms.RadioButton()
        Me.chk_UmsatzAnzeige = New System.Windows.Forms.CheckBox()
        Me.chk_2Series = New System.Windows.Forms.CheckBox()
        Me.chk_KaufVerkaufAnzeige = New System.Windows.Forms.CheckBox()
        Me.but_aktualisieren = New System.Windows.Forms.Button()
        Me.but_DruckExport = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ContextMenuStrip_KVListe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenu_Ertraege = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip_Kurse = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip_WKurse = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip_Chart = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_ErtragNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_ErtragAendern = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_ErtragLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.KMI_KursNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.KMI_KursAendern = New System.Windows.Forms.ToolStripMenuItem()
        Me.KMI_KursLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_WKurs_Neu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_WKurs_Aendern = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_WKurs_Loeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkerPunkteAnzeigenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.KaufToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerkaufToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndfaelligbuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTipControllerSofort = New DevExpress.Utils.ToolTipController()
        Me.ToolTipController2 = New DevExpress.Utils.ToolTipController()
        Me.ToolTipControllerWert = New DevExpress.Utils.ToolTipController()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ContextMenuStrip_KVListe.SuspendLayout()
        Me.ContextMenu_Ertraege.SuspendLayout()
        Me.ContextMenuStrip_Kurse.SuspendLayout()
        Me.ContextMenuStrip_WKurse.SuspendLayout()
        Me.ContextMenuStrip_Chart.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPageKV1.SuspendLayout()
        Me.TabPage_KVE_Liste.SuspendLayout()
        Me.TabPageWP1.SuspendLayout()
        Me.TabPageWP2.SuspendLayout()
        Me.TabPageKurse.SuspendLayout()
        Me.TabPageChart.SuspendLayout()
        Me.TabPageInternet.SuspendLayout()
        Me.TabPageDokumente.SuspendLayout()
        Me.TabPageInformationen.SuspendLayout()
        Me.GroupControl2.SuspendLayout()
        Me.PanelWaehrung.SuspendLayout()
        Me.PanelAktKurs1.SuspendLayout()
        Me.GroupControl4.SuspendLayout()
        Me.GroupControl6.SuspendLayout()
        Me.GroupControl3.SuspendLayout()
        Me.GroupControl11.SuspendLayout()
        Me.GroupControl10.SuspendLayout()
        Me.GroupControlStop.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Verlusthinweis.SuspendLayout()
        Me.GroupControlHistKurse.SuspendLayout()
        Me.GroupControlWaeKurse.SuspendLayout()
        Me.GroupControlSplits.SuspendLayout()
        Me.PanelEinstlg.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelChartTyp.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_KaufVerkauf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Ertraege, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Kurse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_WKurse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Splits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1000, 600)
        Me.TabControl1.TabIndex = 1
        Me.Controls.Add(Me.TabControl1)
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 628)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 42)
        Me.Panel1.TabIndex = 2
        Me.Controls.Add(Me.Panel1)
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(1000, 28)
        Me.Lbl_Uebs.TabIndex = 3
        Me.Lbl_Uebs.Text = ""
        Me.Controls.Add(Me.Lbl_Uebs)
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Location = New System.Drawing.Point(5, 9)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 25)
        Me.but_Hilfe.TabIndex = 4
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_Hilfe)
        '
        'but_loeschen
        '
        Me.but_loeschen.Location = New System.Drawing.Point(70, 9)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 25)
        Me.but_loeschen.TabIndex = 5
        Me.but_loeschen.Text = "löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_loeschen)
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(150, 9)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(75, 25)
        Me.but_KontoAufloesen.TabIndex = 6
        Me.but_KontoAufloesen.Text = "ausbuchen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_KontoAufloesen)
        '
        'but_Depotuebertrag
        '
        Me.but_Depotuebertrag.Location = New System.Drawing.Point(230, 9)
        Me.but_Depotuebertrag.Name = "but_Depotuebertrag"
        Me.but_Depotuebertrag.Size = New System.Drawing.Size(95, 25)
        Me.but_Depotuebertrag.TabIndex = 7
        Me.but_Depotuebertrag.Text = "Depotübertrag"
        Me.but_Depotuebertrag.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_Depotuebertrag)
        '
        'But_Report
        '
        Me.But_Report.Location = New System.Drawing.Point(330, 9)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(75, 25)
        Me.But_Report.TabIndex = 8
        Me.But_Report.Text = "Bericht"
        Me.But_Report.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.But_Report)
        '
        'but_ReportKVE_Chrono2
        '
        Me.but_ReportKVE_Chrono2.Location = New System.Drawing.Point(410, 9)
        Me.but_ReportKVE_Chrono2.Name = "but_ReportKVE_Chrono2"
        Me.but_ReportKVE_Chrono2.Size = New System.Drawing.Size(95, 25)
        Me.but_ReportKVE_Chrono2.TabIndex = 9
        Me.but_ReportKVE_Chrono2.Text = "Umsätze chron."
        Me.but_ReportKVE_Chrono2.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_ReportKVE_Chrono2)
        '
        'But_ReportDesign
        '
        Me.But_ReportDesign.Location = New System.Drawing.Point(510, 9)
        Me.But_ReportDesign.Name = "But_ReportDesign"
        Me.But_ReportDesign.Size = New System.Drawing.Size(65, 25)
        Me.But_ReportDesign.TabIndex = 10
        Me.But_ReportDesign.Text = "Design 1"
        Me.But_ReportDesign.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.But_ReportDesign)
        '
        'But_RepDesign
        '
        Me.But_RepDesign.Location = New System.Drawing.Point(580, 9)
        Me.But_RepDesign.Name = "But_RepDesign"
        Me.But_RepDesign.Size = New System.Drawing.Size(65, 25)
        Me.But_RepDesign.TabIndex = 11
        Me.But_RepDesign.Text = "Design 2"
        Me.But_RepDesign.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.But_RepDesign)
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.Enabled = False
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(645, 12)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(85, 20)
        Me.chk_KontoAufgeloest.TabIndex = 12
        Me.chk_KontoAufgeloest.Text = "ausgebucht"
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.chk_KontoAufgeloest)
        '
        'but_speichern
        '
        Me.but_speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_speichern.Location = New System.Drawing.Point(735, 9)
        Me.but_speichern.Name = "but_speichern"
        Me.but_speichern.Size = New System.Drawing.Size(80, 25)
        Me.but_speichern.TabIndex = 13
        Me.but_speichern.Text = "speichern"
        Me.but_speichern.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_speichern)
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Location = New System.Drawing.Point(820, 9)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(80, 25)
        Me.but_ok.TabIndex = 14
        Me.but_ok.Text = "OK"
        Me.but_ok.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_ok)
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Location = New System.Drawing.Point(905, 9)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(85, 25)
        Me.but_abbrechen.TabIndex = 15
        Me.but_abbrechen.Text = "Abbrechen"
        Me.but_abbrechen.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.but_abbrechen)
        '
        'TabPageKV1
        '
        Me.TabPageKV1.Location = New System.Drawing.Point(4, 22)
        Me.TabPageKV1.Name = "TabPageKV1"
        Me.TabPageKV1.Size = New System.Drawing.Size(992, 574)
        Me.TabPageKV1.TabIndex = 16
        Me.TabPageKV1.Text = "Übersicht"
        Me.TabPageKV1.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageKV1)
        '
        'TabPage_KVE_Liste
        '
        Me.TabPage_KVE_Liste.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_KVE_Liste.Name = "TabPage_KVE_Liste"
        Me.TabPage_KVE_Liste.Size = New System.Drawing.Size(992, 574)
        Me.TabPage_KVE_Liste.TabIndex = 17
        Me.TabPage_KVE_Liste.Text = "Umsätze"
        Me.TabPage_KVE_Liste.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPage_KVE_Liste)
        '
        'TabPageWP1
        '
        Me.TabPageWP1.Location = New System.Drawing.Point(4, 22)
        Me.TabPageWP1.Name = "TabPageWP1"
        Me.TabPageWP1.Size = New System.Drawing.Size(992, 574)
        Me.TabPageWP1.TabIndex = 18
        Me.TabPageWP1.Text = "Wertpapierdaten"
        Me.TabPageWP1.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageWP1)
        '
        'TabPageWP2
        '
        Me.TabPageWP2.Location = New System.Drawing.Point(4, 22)
        Me.TabPageWP2.Name = "TabPageWP2"
        Me.TabPageWP2.Size = New System.Drawing.Size(992, 574)
        Me.TabPageWP2.TabIndex = 19
        Me.TabPageWP2.Text = "Depot / Limits"
        Me.TabPageWP2.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageWP2)
        '
        'TabPageKurse
        '
        Me.TabPageKurse.Location = New System.Drawing.Point(4, 22)
        Me.TabPageKurse.Name = "TabPageKurse"
        Me.TabPageKurse.Size = New System.Drawing.Size(992, 574)
        Me.TabPageKurse.TabIndex = 20
        Me.TabPageKurse.Text = "Kurse"
        Me.TabPageKurse.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageKurse)
        '
        'TabPageChart
        '
        Me.TabPageChart.Location = New System.Drawing.Point(4, 22)
        Me.TabPageChart.Name = "TabPageChart"
        Me.TabPageChart.Size = New System.Drawing.Size(992, 574)
        Me.TabPageChart.TabIndex = 21
        Me.TabPageChart.Text = "Chart"
        Me.TabPageChart.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageChart)
        '
        'TabPageInternet
        '
        Me.TabPageInternet.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInternet.Name = "TabPageInternet"
        Me.TabPageInternet.Size = New System.Drawing.Size(992, 574)
        Me.TabPageInternet.TabIndex = 22
        Me.TabPageInternet.Text = "Internet"
        Me.TabPageInternet.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageInternet)
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Size = New System.Drawing.Size(992, 574)
        Me.TabPageDokumente.TabIndex = 23
        Me.TabPageDokumente.Text = "Dokumente"
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageDokumente)
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(992, 574)
        Me.TabPageInformationen.TabIndex = 24
        Me.TabPageInformationen.Text = "Informationen"
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        Me.TabControl1.TabPages.Add(Me.TabPageInformationen)
        '
        'GroupControl2
        '
        Me.GroupControl2.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(320, 170)
        Me.GroupControl2.TabIndex = 25
        Me.GroupControl2.Text = "Bestand und Kurs"
        Me.TabPageKV1.Controls.Add(Me.GroupControl2)
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(10, 28)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(140, 17)
        Me.Label93.TabIndex = 26
        Me.Label93.Text = "Stück im Bestand"
        Me.GroupControl2.Controls.Add(Me.Label93)
        '
        'lbl_StueckBestand
        '
        Me.lbl_StueckBestand.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_StueckBestand.Location = New System.Drawing.Point(150, 28)
        Me.lbl_StueckBestand.Name = "lbl_StueckBestand"
        Me.lbl_StueckBestand.Size = New System.Drawing.Size(160, 17)
        Me.lbl_StueckBestand.TabIndex = 27
        Me.lbl_StueckBestand.Text = ""
        Me.GroupControl2.Controls.Add(Me.lbl_StueckBestand)
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(10, 50)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(140, 17)
        Me.Label95.TabIndex = 28
        Me.Label95.Text = "Einstandskurs"
        Me.GroupControl2.Controls.Add(Me.Label95)
        '
        'lbl_Einstandskurs
        '
        Me.lbl_Einstandskurs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Einstandskurs.Location = New System.Drawing.Point(150, 50)
        Me.lbl_Einstandskurs.Name = "lbl_Einstandskurs"
        Me.lbl_Einstandskurs.Size = New System.Drawing.Size(160, 17)
        Me.lbl_Einstandskurs.TabIndex = 29
        Me.lbl_Einstandskurs.Text = ""
        Me.GroupControl2.Controls.Add(Me.lbl_Einstandskurs)
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(10, 72)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(140, 17)
        Me.Label96.TabIndex = 30
        Me.Label96.Text = "aktueller Kurs"
        Me.GroupControl2.Controls.Add(Me.Label96)
        '
        'lbl_aktKurs
        '
        Me.lbl_aktKurs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_aktKurs.Location = New System.Drawing.Point(150, 72)
        Me.lbl_aktKurs.Name = "lbl_aktKurs"
        Me.lbl_aktKurs.Size = New System.Drawing.Size(160, 17)
        Me.lbl_aktKurs.TabIndex = 31
        Me.lbl_aktKurs.Text = ""
        Me.GroupControl2.Controls.Add(Me.lbl_aktKurs)
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(10, 94)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(140, 17)
        Me.Label97.TabIndex = 32
        Me.Label97.Text = "Kursveränderung"
        Me.GroupControl2.Controls.Add(Me.Label97)
        '
        'lbl_VeraenderungKurs
        '
        Me.lbl_VeraenderungKurs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VeraenderungKurs.Location = New System.Drawing.Point(150, 94)
        Me.lbl_VeraenderungKurs.Name = "lbl_VeraenderungKurs"
        Me.lbl_VeraenderungKurs.Size = New System.Drawing.Size(85, 17)
        Me.lbl_VeraenderungKurs.TabIndex = 33
        Me.lbl_VeraenderungKurs.Text = ""
        Me.GroupControl2.Controls.Add(Me.lbl_VeraenderungKurs)
        '
        'LabelGewinnschw
        '
        Me.LabelGewinnschw.Location = New System.Drawing.Point(10, 116)
        Me.LabelGewinnschw.Name = "LabelGewinnschw"
        Me.LabelGewinnschw.Size = New System.Drawing.Size(140, 17)
        Me.LabelGewinnschw.TabIndex = 34
        Me.LabelGewinnschw.Text = "Gewinnschwelle"
        Me.GroupControl2.Controls.Add(Me.LabelGewinnschw)
        '
        'lbl_Gewinnschwelle
        '
        Me.lbl_Gewinnschwelle.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Gewinnschwelle.Location = New System.Drawing.Point(150, 116)
        Me.lbl_Gewinnschwelle.Name = "lbl_Gewinnschwelle"
        Me.lbl_Gewinnschwelle.Size = New System.Drawing.Size(160, 17)
        Me.lbl_Gewinnschwelle.TabIndex = 35
        Me.lbl_Gewinnschwelle.Text = ""
        Me.GroupControl2.Controls.Add(Me.lbl_Gewinnschwelle)
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(10, 138)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(140, 17)
        Me.Label114.TabIndex = 36
        Me.Label114.Text = "Stück verkauft"
        Me.GroupControl2.Controls.Add(Me.Label114)
        '
        'lbl_Stueck_Verkauft
        '
        Me.lbl_Stueck_Verkauft.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Stueck_Verkauft.Location = New System.Drawing.Point(150, 138)
        Me.lbl_Stueck_Verkauft.Name = "lbl_Stueck_Verkauft"
        Me.lbl_Stueck_Verkauft.Size = New System.Drawing.Size(160, 17)
        Me.lbl_Stueck_Verkauft.TabIndex = 37
        Me.lbl_Stueck_Verkauft.Text = ""
        Me.GroupControl2.Controls.Add(Me.lbl_Stueck_Verkauft)
        '
        'lbl_Kurs_Veraenderung_Proz
        '
        Me.lbl_Kurs_Veraenderung_Proz.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Kurs_Veraenderung_Proz.Location = New System.Drawing.Point(240, 94)
        Me.lbl_Kurs_Veraenderung_Proz.Name = "lbl_Kurs_Veraenderung_Proz"
        Me.lbl_Kurs_Veraenderung_Proz.Size = New System.Drawing.Size(70, 17)
        Me.lbl_Kurs_Veraenderung_Proz.TabIndex = 38
        Me.lbl_Kurs_Veraenderung_Proz.Text = ""
        Me.GroupControl2.Controls.Add(Me.lbl_Kurs_Veraenderung_Proz)
        '
        'PanelWaehrung
        '
        Me.PanelWaehrung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelWaehrung.Location = New System.Drawing.Point(5, 180)
        Me.PanelWaehrung.Name = "PanelWaehrung"
        Me.PanelWaehrung.Size = New System.Drawing.Size(320, 100)
        Me.PanelWaehrung.TabIndex = 39
        Me.TabPageKV1.Controls.Add(Me.PanelWaehrung)
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(5, 5)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(200, 17)
        Me.Label108.TabIndex = 40
        Me.Label108.Text = "Devisenkurs (1 Euro =)"
        Me.PanelWaehrung.Controls.Add(Me.Label108)
        '
        'LabelWhrg
        '
        Me.LabelWhrg.Location = New System.Drawing.Point(210, 5)
        Me.LabelWhrg.Name = "LabelWhrg"
        Me.LabelWhrg.Size = New System.Drawing.Size(100, 17)
        Me.LabelWhrg.TabIndex = 41
        Me.LabelWhrg.Text = "Einstand / aktuell"
        Me.PanelWaehrung.Controls.Add(Me.LabelWhrg)
        '
        'lbl_EinstandskursWaehrung
        '
        Me.lbl_EinstandskursWaehrung.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EinstandskursWaehrung.Location = New System.Drawing.Point(5, 27)
        Me.lbl_EinstandskursWaehrung.Name = "lbl_EinstandskursWaehrung"
        Me.lbl_EinstandskursWaehrung.Size = New System.Drawing.Size(150, 17)
        Me.lbl_EinstandskursWaehrung.TabIndex = 42
        Me.lbl_EinstandskursWaehrung.Text = ""
        Me.PanelWaehrung.Controls.Add(Me.lbl_EinstandskursWaehrung)
        '
        'lbl_aktWaehrungskurs
        '
        Me.lbl_aktWaehrungskurs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_aktWaehrungskurs.Location = New System.Drawing.Point(160, 27)
        Me.lbl_aktWaehrungskurs.Name = "lbl_aktWaehrungskurs"
        Me.lbl_aktWaehrungskurs.Size = New System.Drawing.Size(150, 17)
        Me.lbl_aktWaehrungskurs.TabIndex = 43
        Me.lbl_aktWaehrungskurs.Text = ""
        Me.PanelWaehrung.Controls.Add(Me.lbl_aktWaehrungskurs)
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(5, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(150, 17)
        Me.Label34.TabIndex = 44
        Me.Label34.Text = "Veränderung"
        Me.PanelWaehrung.Controls.Add(Me.Label34)
        '
        'lbl_VeraenderungWaehrungsKurs
        '
        Me.lbl_VeraenderungWaehrungsKurs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VeraenderungWaehrungsKurs.Location = New System.Drawing.Point(5, 72)
        Me.lbl_VeraenderungWaehrungsKurs.Name = "lbl_VeraenderungWaehrungsKurs"
        Me.lbl_VeraenderungWaehrungsKurs.Size = New System.Drawing.Size(150, 17)
        Me.lbl_VeraenderungWaehrungsKurs.TabIndex = 45
        Me.lbl_VeraenderungWaehrungsKurs.Text = ""
        Me.PanelWaehrung.Controls.Add(Me.lbl_VeraenderungWaehrungsKurs)
        '
        'lbl_Waehrungskurs_Veraenderung_Proz
        '
        Me.lbl_Waehrungskurs_Veraenderung_Proz.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Waehrungskurs_Veraenderung_Proz.Location = New System.Drawing.Point(160, 72)
        Me.lbl_Waehrungskurs_Veraenderung_Proz.Name = "lbl_Waehrungskurs_Veraenderung_Proz"
        Me.lbl_Waehrungskurs_Veraenderung_Proz.Size = New System.Drawing.Size(150, 17)
        Me.lbl_Waehrungskurs_Veraenderung_Proz.TabIndex = 46
        Me.lbl_Waehrungskurs_Veraenderung_Proz.Text = ""
        Me.PanelWaehrung.Controls.Add(Me.lbl_Waehrungskurs_Veraenderung_Proz)
        '
        'PanelAktKurs1
        '
        Me.PanelAktKurs1.Location = New System.Drawing.Point(5, 285)
        Me.PanelAktKurs1.Name = "PanelAktKurs1"
        Me.PanelAktKurs1.Size = New System.Drawing.Size(320, 75)
        Me.PanelAktKurs1.TabIndex = 47
        Me.PanelAktKurs1.Text = "aktueller Kurs"
        Me.TabPageKV1.Controls.Add(Me.PanelAktKurs1)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 17)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Kurs vom"
        Me.PanelAktKurs1.Controls.Add(Me.Label13)
        '
        'lbldKursdatum
        '
        Me.lbldKursdatum.Location = New System.Drawing.Point(75, 28)
        Me.lbldKursdatum.Name = "lbldKursdatum"
        Me.lbldKursdatum.Size = New System.Drawing.Size(80, 17)
        Me.lbldKursdatum.TabIndex = 49
        Me.lbldKursdatum.Text = ""
        Me.PanelAktKurs1.Controls.Add(Me.lbldKursdatum)
        '
        'lblpAktKurs
        '
        Me.lblpAktKurs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblpAktKurs.Location = New System.Drawing.Point(160, 28)
        Me.lblpAktKurs.Name = "lblpAktKurs"
        Me.lblpAktKurs.Size = New System.Drawing.Size(80, 17)
        Me.lblpAktKurs.TabIndex = 50
        Me.lblpAktKurs.Text = ""
        Me.PanelAktKurs1.Controls.Add(Me.lblpAktKurs)
        '
        'labelW2
        '
        Me.labelW2.Location = New System.Drawing.Point(245, 28)
        Me.labelW2.Name = "labelW2"
        Me.labelW2.Size = New System.Drawing.Size(40, 17)
        Me.labelW2.TabIndex = 51
        Me.labelW2.Text = ""
        Me.PanelAktKurs1.Controls.Add(Me.labelW2)
        '
        'but_Kurs_aendern
        '
        Me.but_Kurs_aendern.Location = New System.Drawing.Point(10, 47)
        Me.but_Kurs_aendern.Name = "but_Kurs_aendern"
        Me.but_Kurs_aendern.Size = New System.Drawing.Size(120, 23)
        Me.but_Kurs_aendern.TabIndex = 52
        Me.but_Kurs_aendern.Text = "neuer Kurs"
        Me.but_Kurs_aendern.UseVisualStyleBackColor = True
        Me.PanelAktKurs1.Controls.Add(Me.but_Kurs_aendern)
        '
        'GroupControl4
        '
        Me.GroupControl4.Location = New System.Drawing.Point(330, 5)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(330, 355)
        Me.GroupControl4.TabIndex = 53
        Me.GroupControl4.Text = "Wert und Gewinn/Verlust des Bestands"
        Me.TabPageKV1.Controls.Add(Me.GroupControl4)
        '
        'LabelMitSp
        '
        Me.LabelMitSp.Location = New System.Drawing.Point(10, 28)
        Me.LabelMitSp.Name = "LabelMitSp"
        Me.LabelMitSp.Size = New System.Drawing.Size(175, 17)
        Me.LabelMitSp.TabIndex = 54
        Me.LabelMitSp.Text = "investiert"
        Me.GroupControl4.Controls.Add(Me.LabelMitSp)
        '
        'lbl_Investiert
        '
        Me.lbl_Investiert.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Investiert.Location = New System.Drawing.Point(185, 28)
        Me.lbl_Investiert.Name = "lbl_Investiert"
        Me.lbl_Investiert.Size = New System.Drawing.Size(135, 17)
        Me.lbl_Investiert.TabIndex = 55
        Me.lbl_Investiert.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_Investiert)
        '
        'label_stand1a
        '
        Me.label_stand1a.Location = New System.Drawing.Point(10, 53)
        Me.label_stand1a.Name = "label_stand1a"
        Me.label_stand1a.Size = New System.Drawing.Size(175, 17)
        Me.label_stand1a.TabIndex = 56
        Me.label_stand1a.Text = "Kurswert"
        Me.GroupControl4.Controls.Add(Me.label_stand1a)
        '
        'label_stand1b
        '
        Me.label_stand1b.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.label_stand1b.Location = New System.Drawing.Point(185, 53)
        Me.label_stand1b.Name = "label_stand1b"
        Me.label_stand1b.Size = New System.Drawing.Size(135, 17)
        Me.label_stand1b.TabIndex = 57
        Me.label_stand1b.Text = ""
        Me.GroupControl4.Controls.Add(Me.label_stand1b)
        '
        'LabelKursGV
        '
        Me.LabelKursGV.Location = New System.Drawing.Point(10, 78)
        Me.LabelKursGV.Name = "LabelKursGV"
        Me.LabelKursGV.Size = New System.Drawing.Size(175, 17)
        Me.LabelKursGV.TabIndex = 58
        Me.LabelKursGV.Text = "G/V aus Kursveränderung"
        Me.GroupControl4.Controls.Add(Me.LabelKursGV)
        '
        'lbl_GVKurs
        '
        Me.lbl_GVKurs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GVKurs.Location = New System.Drawing.Point(185, 78)
        Me.lbl_GVKurs.Name = "lbl_GVKurs"
        Me.lbl_GVKurs.Size = New System.Drawing.Size(135, 17)
        Me.lbl_GVKurs.TabIndex = 59
        Me.lbl_GVKurs.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_GVKurs)
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(10, 103)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(175, 17)
        Me.Label49.TabIndex = 60
        Me.Label49.Text = "   davon Wertpapierkurs"
        Me.GroupControl4.Controls.Add(Me.Label49)
        '
        'Lbl_WPKurs_GV
        '
        Me.Lbl_WPKurs_GV.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_WPKurs_GV.Location = New System.Drawing.Point(185, 103)
        Me.Lbl_WPKurs_GV.Name = "Lbl_WPKurs_GV"
        Me.Lbl_WPKurs_GV.Size = New System.Drawing.Size(135, 17)
        Me.Lbl_WPKurs_GV.TabIndex = 61
        Me.Lbl_WPKurs_GV.Text = ""
        Me.GroupControl4.Controls.Add(Me.Lbl_WPKurs_GV)
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(10, 128)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(175, 17)
        Me.Label36.TabIndex = 62
        Me.Label36.Text = "   davon Devisenkurs"
        Me.GroupControl4.Controls.Add(Me.Label36)
        '
        'Lbl_DevKurs_GV
        '
        Me.Lbl_DevKurs_GV.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_DevKurs_GV.Location = New System.Drawing.Point(185, 128)
        Me.Lbl_DevKurs_GV.Name = "Lbl_DevKurs_GV"
        Me.Lbl_DevKurs_GV.Size = New System.Drawing.Size(135, 17)
        Me.Lbl_DevKurs_GV.TabIndex = 63
        Me.Lbl_DevKurs_GV.Text = ""
        Me.GroupControl4.Controls.Add(Me.Lbl_DevKurs_GV)
        '
        'Label_Ertrag
        '
        Me.Label_Ertrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Ertrag.Location = New System.Drawing.Point(10, 153)
        Me.Label_Ertrag.Name = "Label_Ertrag"
        Me.Label_Ertrag.Size = New System.Drawing.Size(175, 17)
        Me.Label_Ertrag.TabIndex = 64
        Me.Label_Ertrag.Text = "+ Erträge"
        Me.GroupControl4.Controls.Add(Me.Label_Ertrag)
        '
        'lbl_ErtragBestand
        '
        Me.lbl_ErtragBestand.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_ErtragBestand.Location = New System.Drawing.Point(185, 153)
        Me.lbl_ErtragBestand.Name = "lbl_ErtragBestand"
        Me.lbl_ErtragBestand.Size = New System.Drawing.Size(135, 17)
        Me.lbl_ErtragBestand.TabIndex = 65
        Me.lbl_ErtragBestand.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_ErtragBestand)
        '
        'LabelKaufSpesen
        '
        Me.LabelKaufSpesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelKaufSpesen.Location = New System.Drawing.Point(10, 178)
        Me.LabelKaufSpesen.Name = "LabelKaufSpesen"
        Me.LabelKaufSpesen.Size = New System.Drawing.Size(175, 17)
        Me.LabelKaufSpesen.TabIndex = 66
        Me.LabelKaufSpesen.Text = "- Kaufspesen"
        Me.GroupControl4.Controls.Add(Me.LabelKaufSpesen)
        '
        'lbl_KaufSpesen
        '
        Me.lbl_KaufSpesen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_KaufSpesen.Location = New System.Drawing.Point(185, 178)
        Me.lbl_KaufSpesen.Name = "lbl_KaufSpesen"
        Me.lbl_KaufSpesen.Size = New System.Drawing.Size(135, 17)
        Me.lbl_KaufSpesen.TabIndex = 67
        Me.lbl_KaufSpesen.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_KaufSpesen)
        '
        'LabelvslVSpesen
        '
        Me.LabelvslVSpesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelvslVSpesen.Location = New System.Drawing.Point(10, 203)
        Me.LabelvslVSpesen.Name = "LabelvslVSpesen"
        Me.LabelvslVSpesen.Size = New System.Drawing.Size(175, 17)
        Me.LabelvslVSpesen.TabIndex = 68
        Me.LabelvslVSpesen.Text = "- vorauss. Verkaufsspesen"
        Me.GroupControl4.Controls.Add(Me.LabelvslVSpesen)
        '
        'lbl_voraussVSpesen
        '
        Me.lbl_voraussVSpesen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_voraussVSpesen.Location = New System.Drawing.Point(185, 203)
        Me.lbl_voraussVSpesen.Name = "lbl_voraussVSpesen"
        Me.lbl_voraussVSpesen.Size = New System.Drawing.Size(135, 17)
        Me.lbl_voraussVSpesen.TabIndex = 69
        Me.lbl_voraussVSpesen.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_voraussVSpesen)
        '
        'Label_SteuernMax
        '
        Me.Label_SteuernMax.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_SteuernMax.Location = New System.Drawing.Point(10, 228)
        Me.Label_SteuernMax.Name = "Label_SteuernMax"
        Me.Label_SteuernMax.Size = New System.Drawing.Size(175, 17)
        Me.Label_SteuernMax.TabIndex = 70
        Me.Label_SteuernMax.Text = "- max. Steuern"
        Me.GroupControl4.Controls.Add(Me.Label_SteuernMax)
        '
        'lbl_voraussSteuernBestand
        '
        Me.lbl_voraussSteuernBestand.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_voraussSteuernBestand.Location = New System.Drawing.Point(185, 228)
        Me.lbl_voraussSteuernBestand.Name = "lbl_voraussSteuernBestand"
        Me.lbl_voraussSteuernBestand.Size = New System.Drawing.Size(135, 17)
        Me.lbl_voraussSteuernBestand.TabIndex = 71
        Me.lbl_voraussSteuernBestand.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_voraussSteuernBestand)
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Location = New System.Drawing.Point(10, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 17)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Gewinn/Verlust (?)"
        Me.GroupControl4.Controls.Add(Me.Label5)
        '
        'lbl_GV
        '
        Me.lbl_GV.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GV.Location = New System.Drawing.Point(185, 253)
        Me.lbl_GV.Name = "lbl_GV"
        Me.lbl_GV.Size = New System.Drawing.Size(90, 17)
        Me.lbl_GV.TabIndex = 73
        Me.lbl_GV.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_GV)
        '
        'label_stand2a
        '
        Me.label_stand2a.Location = New System.Drawing.Point(10, 278)
        Me.label_stand2a.Name = "label_stand2a"
        Me.label_stand2a.Size = New System.Drawing.Size(175, 17)
        Me.label_stand2a.TabIndex = 74
        Me.label_stand2a.Text = "Stand abzgl. vorauss. Spesen"
        Me.GroupControl4.Controls.Add(Me.label_stand2a)
        '
        'label_stand2b
        '
        Me.label_stand2b.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.label_stand2b.Cursor = System.Windows.Forms.Cursors.Hand
        Me.label_stand2b.Location = New System.Drawing.Point(185, 278)
        Me.label_stand2b.Name = "label_stand2b"
        Me.label_stand2b.Size = New System.Drawing.Size(135, 17)
        Me.label_stand2b.TabIndex = 75
        Me.label_stand2b.Text = ""
        Me.GroupControl4.Controls.Add(Me.label_stand2b)
        '
        'label_stand3a
        '
        Me.label_stand3a.Location = New System.Drawing.Point(10, 303)
        Me.label_stand3a.Name = "label_stand3a"
        Me.label_stand3a.Size = New System.Drawing.Size(175, 17)
        Me.label_stand3a.TabIndex = 76
        Me.label_stand3a.Text = "Stand abzgl. Spesen, Steuern"
        Me.GroupControl4.Controls.Add(Me.label_stand3a)
        '
        'label_stand3b
        '
        Me.label_stand3b.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.label_stand3b.Location = New System.Drawing.Point(185, 303)
        Me.label_stand3b.Name = "label_stand3b"
        Me.label_stand3b.Size = New System.Drawing.Size(135, 17)
        Me.label_stand3b.TabIndex = 77
        Me.label_stand3b.Text = ""
        Me.GroupControl4.Controls.Add(Me.label_stand3b)
        '
        'lbl_GVProz
        '
        Me.lbl_GVProz.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GVProz.Location = New System.Drawing.Point(275, 253)
        Me.lbl_GVProz.Name = "lbl_GVProz"
        Me.lbl_GVProz.Size = New System.Drawing.Size(50, 17)
        Me.lbl_GVProz.TabIndex = 78
        Me.lbl_GVProz.Text = ""
        Me.GroupControl4.Controls.Add(Me.lbl_GVProz)
        '
        'GroupControl6
        '
        Me.GroupControl6.Location = New System.Drawing.Point(665, 5)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(320, 105)
        Me.GroupControl6.TabIndex = 79
        Me.GroupControl6.Text = "realisiert und gesamt"
        Me.TabPageKV1.Controls.Add(Me.GroupControl6)
        '
        'Label_GV_Verkauft
        '
        Me.Label_GV_Verkauft.Location = New System.Drawing.Point(10, 28)
        Me.Label_GV_Verkauft.Name = "Label_GV_Verkauft"
        Me.Label_GV_Verkauft.Size = New System.Drawing.Size(150, 17)
        Me.Label_GV_Verkauft.TabIndex = 80
        Me.Label_GV_Verkauft.Text = "G/V realisiert"
        Me.GroupControl6.Controls.Add(Me.Label_GV_Verkauft)
        '
        'lbl_GVrealisiert
        '
        Me.lbl_GVrealisiert.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GVrealisiert.Location = New System.Drawing.Point(160, 28)
        Me.lbl_GVrealisiert.Name = "lbl_GVrealisiert"
        Me.lbl_GVrealisiert.Size = New System.Drawing.Size(150, 17)
        Me.lbl_GVrealisiert.TabIndex = 81
        Me.lbl_GVrealisiert.Text = ""
        Me.GroupControl6.Controls.Add(Me.lbl_GVrealisiert)
        '
        'Label_GV_Gesamt
        '
        Me.Label_GV_Gesamt.Location = New System.Drawing.Point(10, 50)
        Me.Label_GV_Gesamt.Name = "Label_GV_Gesamt"
        Me.Label_GV_Gesamt.Size = New System.Drawing.Size(150, 17)
        Me.Label_GV_Gesamt.TabIndex = 82
        Me.Label_GV_Gesamt.Text = "G/V gesamt"
        Me.GroupControl6.Controls.Add(Me.Label_GV_Gesamt)
        '
        'lbl_GVGesamt
        '
        Me.lbl_GVGesamt.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GVGesamt.Location = New System.Drawing.Point(160, 50)
        Me.lbl_GVGesamt.Name = "lbl_GVGesamt"
        Me.lbl_GVGesamt.Size = New System.Drawing.Size(150, 17)
        Me.lbl_GVGesamt.TabIndex = 83
        Me.lbl_GVGesamt.Text = ""
        Me.GroupControl6.Controls.Add(Me.lbl_GVGesamt)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 17)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "Rendite"
        Me.GroupControl6.Controls.Add(Me.Label2)
        '
        'lbl_RenditeGesamt
        '
        Me.lbl_RenditeGesamt.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_RenditeGesamt.Location = New System.Drawing.Point(160, 72)
        Me.lbl_RenditeGesamt.Name = "lbl_RenditeGesamt"
        Me.lbl_RenditeGesamt.Size = New System.Drawing.Size(150, 17)
        Me.lbl_RenditeGesamt.TabIndex = 85
        Me.lbl_RenditeGesamt.Text = ""
        Me.GroupControl6.Controls.Add(Me.lbl_RenditeGesamt)
        '
        'LabelFaelligesWP
        '
        Me.LabelFaelligesWP.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelFaelligesWP.Visible = False
        Me.LabelFaelligesWP.Location = New System.Drawing.Point(665, 115)
        Me.LabelFaelligesWP.Name = "LabelFaelligesWP"
        Me.LabelFaelligesWP.Size = New System.Drawing.Size(320, 17)
        Me.LabelFaelligesWP.TabIndex = 86
        Me.LabelFaelligesWP.Text = "Das Wertpapier ist fällig."
        Me.TabPageKV1.Controls.Add(Me.LabelFaelligesWP)
        '
        'lbl_StopHinweis
        '
        Me.lbl_StopHinweis.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl_StopHinweis.Location = New System.Drawing.Point(665, 135)
        Me.lbl_StopHinweis.Name = "lbl_StopHinweis"
        Me.lbl_StopHinweis.Size = New System.Drawing.Size(320, 34)
        Me.lbl_StopHinweis.TabIndex = 87
        Me.lbl_StopHinweis.Text = ""
        Me.TabPageKV1.Controls.Add(Me.lbl_StopHinweis)
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label79.Location = New System.Drawing.Point(5, 365)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(300, 17)
        Me.Label79.TabIndex = 88
        Me.Label79.Text = "Bestand nach Käufen (FIFO)"
        Me.TabPageKV1.Controls.Add(Me.Label79)
        '
        'Label25
        '
        Me.Label25.Visible = False
        Me.Label25.Location = New System.Drawing.Point(700, 365)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(150, 17)
        Me.Label25.TabIndex = 89
        Me.Label25.Text = ""
        Me.TabPageKV1.Controls.Add(Me.Label25)
        '
        'LabelKauf
        '
        Me.LabelKauf.Location = New System.Drawing.Point(10, 388)
        Me.LabelKauf.Name = "LabelKauf"
        Me.LabelKauf.Size = New System.Drawing.Size(60, 17)
        Me.LabelKauf.TabIndex = 90
        Me.LabelKauf.Text = "Kauf"
        Me.TabPageKV1.Controls.Add(Me.LabelKauf)
        '
        'LabelErtraege
        '
        Me.LabelErtraege.Location = New System.Drawing.Point(300, 388)
        Me.LabelErtraege.Name = "LabelErtraege"
        Me.LabelErtraege.Size = New System.Drawing.Size(60, 17)
        Me.LabelErtraege.TabIndex = 91
        Me.LabelErtraege.Text = "Erträge"
        Me.TabPageKV1.Controls.Add(Me.LabelErtraege)
        '
        'LabelVerkauf
        '
        Me.LabelVerkauf.Location = New System.Drawing.Point(300, 388)
        Me.LabelVerkauf.Name = "LabelVerkauf"
        Me.LabelVerkauf.Size = New System.Drawing.Size(60, 17)
        Me.LabelVerkauf.TabIndex = 92
        Me.LabelVerkauf.Text = "Verkauf"
        Me.TabPageKV1.Controls.Add(Me.LabelVerkauf)
        '
        'LabelErfolg
        '
        Me.LabelErfolg.Location = New System.Drawing.Point(300, 388)
        Me.LabelErfolg.Name = "LabelErfolg"
        Me.LabelErfolg.Size = New System.Drawing.Size(60, 17)
        Me.LabelErfolg.TabIndex = 93
        Me.LabelErfolg.Text = "Erfolg"
        Me.TabPageKV1.Controls.Add(Me.LabelErfolg)
        '
        'LabelfifoBalken1
        '
        Me.LabelfifoBalken1.BackColor = System.Drawing.Color.Gray
        Me.LabelfifoBalken1.Location = New System.Drawing.Point(0, 385)
        Me.LabelfifoBalken1.Name = "LabelfifoBalken1"
        Me.LabelfifoBalken1.Size = New System.Drawing.Size(2, 22)
        Me.LabelfifoBalken1.TabIndex = 94
        Me.LabelfifoBalken1.Text = ""
        Me.TabPageKV1.Controls.Add(Me.LabelfifoBalken1)
        '
        'LabelfifoBalken2
        '
        Me.LabelfifoBalken2.BackColor = System.Drawing.Color.Gray
        Me.LabelfifoBalken2.Location = New System.Drawing.Point(0, 385)
        Me.LabelfifoBalken2.Name = "LabelfifoBalken2"
        Me.LabelfifoBalken2.Size = New System.Drawing.Size(2, 22)
        Me.LabelfifoBalken2.TabIndex = 95
        Me.LabelfifoBalken2.Text = ""
        Me.TabPageKV1.Controls.Add(Me.LabelfifoBalken2)
        '
        'LabelfifoBalken3
        '
        Me.LabelfifoBalken3.BackColor = System.Drawing.Color.Gray
        Me.LabelfifoBalken3.Location = New System.Drawing.Point(0, 385)
        Me.LabelfifoBalken3.Name = "LabelfifoBalken3"
        Me.LabelfifoBalken3.Size = New System.Drawing.Size(2, 22)
        Me.LabelfifoBalken3.TabIndex = 96
        Me.LabelfifoBalken3.Text = ""
        Me.TabPageKV1.Controls.Add(Me.LabelfifoBalken3)
        '
        'DGV
        '
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.Location = New System.Drawing.Point(5, 408)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(980, 160)
        Me.DGV.TabIndex = 97
        Me.TabPageKV1.Controls.Add(Me.DGV)
        '
        'DGV_KaufVerkauf
        '
        Me.DGV_KaufVerkauf.ContextMenuStrip = Me.ContextMenuStrip_KVListe
        Me.DGV_KaufVerkauf.Location = New System.Drawing.Point(5, 5)
        Me.DGV_KaufVerkauf.Name = "DGV_KaufVerkauf"
        Me.DGV_KaufVerkauf.Size = New System.Drawing.Size(860, 300)
        Me.DGV_KaufVerkauf.TabIndex = 98
        Me.TabPage_KVE_Liste.Controls.Add(Me.DGV_KaufVerkauf)
        '
        'but_KVKaufNeu
        '
        Me.but_KVKaufNeu.Location = New System.Drawing.Point(875, 5)
        Me.but_KVKaufNeu.Name = "but_KVKaufNeu"
        Me.but_KVKaufNeu.Size = New System.Drawing.Size(105, 25)
        Me.but_KVKaufNeu.TabIndex = 99
        Me.but_KVKaufNeu.Text = "Kauf"
        Me.but_KVKaufNeu.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_KVKaufNeu)
        '
        'but_KVVerkaufNeu
        '
        Me.but_KVVerkaufNeu.Location = New System.Drawing.Point(875, 35)
        Me.but_KVVerkaufNeu.Name = "but_KVVerkaufNeu"
        Me.but_KVVerkaufNeu.Size = New System.Drawing.Size(105, 25)
        Me.but_KVVerkaufNeu.TabIndex = 100
        Me.but_KVVerkaufNeu.Text = "Verkauf"
        Me.but_KVVerkaufNeu.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_KVVerkaufNeu)
        '
        'but_KVaendern
        '
        Me.but_KVaendern.Location = New System.Drawing.Point(875, 65)
        Me.but_KVaendern.Name = "but_KVaendern"
        Me.but_KVaendern.Size = New System.Drawing.Size(105, 25)
        Me.but_KVaendern.TabIndex = 101
        Me.but_KVaendern.Text = "ändern"
        Me.but_KVaendern.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_KVaendern)
        '
        'but_KVloeschen
        '
        Me.but_KVloeschen.Location = New System.Drawing.Point(875, 95)
        Me.but_KVloeschen.Name = "but_KVloeschen"
        Me.but_KVloeschen.Size = New System.Drawing.Size(105, 25)
        Me.but_KVloeschen.TabIndex = 102
        Me.but_KVloeschen.Text = "löschen"
        Me.but_KVloeschen.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_KVloeschen)
        '
        'but_Endfaelligkeit
        '
        Me.but_Endfaelligkeit.Location = New System.Drawing.Point(875, 125)
        Me.but_Endfaelligkeit.Name = "but_Endfaelligkeit"
        Me.but_Endfaelligkeit.Size = New System.Drawing.Size(105, 25)
        Me.but_Endfaelligkeit.TabIndex = 103
        Me.but_Endfaelligkeit.Text = "Endfälligkeit"
        Me.but_Endfaelligkeit.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_Endfaelligkeit)
        '
        'but_ErtragThesauFonds
        '
        Me.but_ErtragThesauFonds.Location = New System.Drawing.Point(875, 155)
        Me.but_ErtragThesauFonds.Name = "but_ErtragThesauFonds"
        Me.but_ErtragThesauFonds.Size = New System.Drawing.Size(105, 25)
        Me.but_ErtragThesauFonds.TabIndex = 104
        Me.but_ErtragThesauFonds.Text = "Ertrag thes."
        Me.but_ErtragThesauFonds.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_ErtragThesauFonds)
        '
        'Label_Ertraege
        '
        Me.Label_Ertraege.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label_Ertraege.Location = New System.Drawing.Point(5, 315)
        Me.Label_Ertraege.Name = "Label_Ertraege"
        Me.Label_Ertraege.Size = New System.Drawing.Size(400, 17)
        Me.Label_Ertraege.TabIndex = 105
        Me.Label_Ertraege.Text = "Erträge (Dividenden, Zinsen, Ausschüttungen)"
        Me.TabPage_KVE_Liste.Controls.Add(Me.Label_Ertraege)
        '
        'DGV_Ertraege
        '
        Me.DGV_Ertraege.ContextMenuStrip = Me.ContextMenu_Ertraege
        Me.DGV_Ertraege.Location = New System.Drawing.Point(5, 335)
        Me.DGV_Ertraege.Name = "DGV_Ertraege"
        Me.DGV_Ertraege.Size = New System.Drawing.Size(860, 230)
        Me.DGV_Ertraege.TabIndex = 106
        Me.TabPage_KVE_Liste.Controls.Add(Me.DGV_Ertraege)
        '
        'but_ErtragNeu
        '
        Me.but_ErtragNeu.Location = New System.Drawing.Point(875, 335)
        Me.but_ErtragNeu.Name = "but_ErtragNeu"
        Me.but_ErtragNeu.Size = New System.Drawing.Size(105, 25)
        Me.but_ErtragNeu.TabIndex = 107
        Me.but_ErtragNeu.Text = "neu"
        Me.but_ErtragNeu.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_ErtragNeu)
        '
        'but_ErtragAendern
        '
        Me.but_ErtragAendern.Location = New System.Drawing.Point(875, 365)
        Me.but_ErtragAendern.Name = "but_ErtragAendern"
        Me.but_ErtragAendern.Size = New System.Drawing.Size(105, 25)
        Me.but_ErtragAendern.TabIndex = 108
        Me.but_ErtragAendern.Text = "ändern"
        Me.but_ErtragAendern.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_ErtragAendern)
        '
        'but_ErtragLoeschen
        '
        Me.but_ErtragLoeschen.Location = New System.Drawing.Point(875, 395)
        Me.but_ErtragLoeschen.Name = "but_ErtragLoeschen"
        Me.but_ErtragLoeschen.Size = New System.Drawing.Size(105, 25)
        Me.but_ErtragLoeschen.TabIndex = 109
        Me.but_ErtragLoeschen.Text = "löschen"
        Me.but_ErtragLoeschen.UseVisualStyleBackColor = True
        Me.TabPage_KVE_Liste.Controls.Add(Me.but_ErtragLoeschen)
        '
        'GroupControl3
        '
        Me.GroupControl3.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(480, 170)
        Me.GroupControl3.TabIndex = 110
        Me.GroupControl3.Text = "Depot"
        Me.TabPageWP2.Controls.Add(Me.GroupControl3)
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(10, 30)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(105, 17)
        Me.Label35.TabIndex = 111
        Me.Label35.Text = "Depot"
        Me.GroupControl3.Controls.Add(Me.Label35)
        '
        'LabelDepotNr
        '
        Me.LabelDepotNr.Location = New System.Drawing.Point(120, 30)
        Me.LabelDepotNr.Name = "LabelDepotNr"
        Me.LabelDepotNr.Size = New System.Drawing.Size(350, 17)
        Me.LabelDepotNr.TabIndex = 112
        Me.LabelDepotNr.Text = ""
        Me.GroupControl3.Controls.Add(Me.LabelDepotNr)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 17)
        Me.Label24.TabIndex = 113
        Me.Label24.Text = "Portfolio"
        Me.GroupControl3.Controls.Add(Me.Label24)
        '
        'Com_Portfolio
        '
        Me.Com_Portfolio.Location = New System.Drawing.Point(120, 55)
        Me.Com_Portfolio.Name = "Com_Portfolio"
        Me.Com_Portfolio.Size = New System.Drawing.Size(240, 21)
        Me.Com_Portfolio.TabIndex = 114
        Me.GroupControl3.Controls.Add(Me.Com_Portfolio)
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(10, 86)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(105, 17)
        Me.Label71.TabIndex = 115
        Me.Label71.Text = "Verwendung"
        Me.GroupControl3.Controls.Add(Me.Label71)
        '
        'comiVerwendung
        '
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Location = New System.Drawing.Point(120, 83)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 21)
        Me.comiVerwendung.TabIndex = 116
        Me.GroupControl3.Controls.Add(Me.comiVerwendung)
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Visible = False
        Me.but_VwzDetails.Location = New System.Drawing.Point(315, 82)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(45, 23)
        Me.but_VwzDetails.TabIndex = 117
        Me.but_VwzDetails.Text = "..."
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.GroupControl3.Controls.Add(Me.but_VwzDetails)
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Visible = False
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(120, 110)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(350, 17)
        Me.lbl_VerwendungText.TabIndex = 118
        Me.lbl_VerwendungText.Text = ""
        Me.GroupControl3.Controls.Add(Me.lbl_VerwendungText)
        '
        'LabelSicherheit
        '
        Me.LabelSicherheit.Location = New System.Drawing.Point(10, 138)
        Me.LabelSicherheit.Name = "LabelSicherheit"
        Me.LabelSicherheit.Size = New System.Drawing.Size(105, 17)
        Me.LabelSicherheit.TabIndex = 119
        Me.LabelSicherheit.Text = "Rating"
        Me.GroupControl3.Controls.Add(Me.LabelSicherheit)
        '
        'ComiRating
        '
        Me.ComiRating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiRating.Location = New System.Drawing.Point(120, 135)
        Me.ComiRating.Name = "ComiRating"
        Me.ComiRating.Size = New System.Drawing.Size(120, 21)
        Me.ComiRating.TabIndex = 120
        Me.GroupControl3.Controls.Add(Me.ComiRating)
        '
        'GroupControl11
        '
        Me.GroupControl11.Location = New System.Drawing.Point(5, 180)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(480, 80)
        Me.GroupControl11.TabIndex = 121
        Me.GroupControl11.Text = "Sperrfrist"
        Me.TabPageWP2.Controls.Add(Me.GroupControl11)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 17)
        Me.Label4.TabIndex = 122
        Me.Label4.Text = "gesperrt bis"
        Me.GroupControl11.Controls.Add(Me.Label4)
        '
        'txtdGesperrtBis
        '
        Me.txtdGesperrtBis.Location = New System.Drawing.Point(120, 27)
        Me.txtdGesperrtBis.Name = "txtdGesperrtBis"
        Me.txtdGesperrtBis.Size = New System.Drawing.Size(100, 20)
        Me.txtdGesperrtBis.TabIndex = 123
        Me.GroupControl11.Controls.Add(Me.txtdGesperrtBis)
        '
        'labelGesperrtBis
        '
        Me.labelGesperrtBis.Location = New System.Drawing.Point(10, 55)
        Me.labelGesperrtBis.Name = "labelGesperrtBis"
        Me.labelGesperrtBis.Size = New System.Drawing.Size(460, 17)
        Me.labelGesperrtBis.TabIndex = 124
        Me.labelGesperrtBis.Text = ""
        Me.GroupControl11.Controls.Add(Me.labelGesperrtBis)
        '
        'GroupControl10
        '
        Me.GroupControl10.Location = New System.Drawing.Point(5, 265)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(480, 300)
        Me.GroupControl10.TabIndex = 125
        Me.GroupControl10.Text = "Notizen"
        Me.TabPageWP2.Controls.Add(Me.GroupControl10)
        '
        'txt_Memo
        '
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Location = New System.Drawing.Point(10, 25)
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.Size = New System.Drawing.Size(460, 265)
        Me.txt_Memo.TabIndex = 126
        Me.GroupControl10.Controls.Add(Me.txt_Memo)
        '
        'GroupControlStop
        '
        Me.GroupControlStop.Location = New System.Drawing.Point(490, 5)
        Me.GroupControlStop.Name = "GroupControlStop"
        Me.GroupControlStop.Size = New System.Drawing.Size(495, 255)
        Me.GroupControlStop.TabIndex = 127
        Me.GroupControlStop.Text = "Limits (Hinweis in der Übersicht)"
        Me.TabPageWP2.Controls.Add(Me.GroupControlStop)
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(10, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(475, 110)
        Me.GroupBox2.TabIndex = 128
        Me.GroupBox2.Text = "oberes Limit"
        Me.GroupControlStop.Controls.Add(Me.GroupBox2)
        '
        'Verlusthinweis
        '
        Me.Verlusthinweis.Location = New System.Drawing.Point(10, 140)
        Me.Verlusthinweis.Name = "Verlusthinweis"
        Me.Verlusthinweis.Size = New System.Drawing.Size(475, 110)
        Me.Verlusthinweis.TabIndex = 129
        Me.Verlusthinweis.Text = "unteres Limit"
        Me.GroupControlStop.Controls.Add(Me.Verlusthinweis)
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(150, 17)
        Me.Label29.TabIndex = 130
        Me.Label29.Text = "Kurs größer als"
        Me.GroupBox2.Controls.Add(Me.Label29)
        '
        'txtwStopPKurs
        '
        Me.txtwStopPKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwStopPKurs.Location = New System.Drawing.Point(165, 22)
        Me.txtwStopPKurs.Name = "txtwStopPKurs"
        Me.txtwStopPKurs.Size = New System.Drawing.Size(100, 20)
        Me.txtwStopPKurs.TabIndex = 131
        Me.GroupBox2.Controls.Add(Me.txtwStopPKurs)
        '
        'LabelWhrgStop1
        '
        Me.LabelWhrgStop1.Location = New System.Drawing.Point(270, 25)
        Me.LabelWhrgStop1.Name = "LabelWhrgStop1"
        Me.LabelWhrgStop1.Size = New System.Drawing.Size(50, 17)
        Me.LabelWhrgStop1.TabIndex = 132
        Me.LabelWhrgStop1.Text = "EUR"
        Me.GroupBox2.Controls.Add(Me.LabelWhrgStop1)
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(10, 52)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(150, 17)
        Me.Label30.TabIndex = 133
        Me.Label30.Text = "Kursgewinn größer als"
        Me.GroupBox2.Controls.Add(Me.Label30)
        '
        'txtpStopPProzent
        '
        Me.txtpStopPProzent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpStopPProzent.Location = New System.Drawing.Point(165, 49)
        Me.txtpStopPProzent.Name = "txtpStopPProzent"
        Me.txtpStopPProzent.Size = New System.Drawing.Size(100, 20)
        Me.txtpStopPProzent.TabIndex = 134
        Me.GroupBox2.Controls.Add(Me.txtpStopPProzent)
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(270, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(50, 17)
        Me.Label42.TabIndex = 135
        Me.Label42.Text = "%"
        Me.GroupBox2.Controls.Add(Me.Label42)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 79)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(150, 17)
        Me.Label32.TabIndex = 136
        Me.Label32.Text = "Gewinn größer als"
        Me.GroupBox2.Controls.Add(Me.Label32)
        '
        'txtwStopPGewinn
        '
        Me.txtwStopPGewinn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwStopPGewinn.Location = New System.Drawing.Point(165, 76)
        Me.txtwStopPGewinn.Name = "txtwStopPGewinn"
        Me.txtwStopPGewinn.Size = New System.Drawing.Size(100, 20)
        Me.txtwStopPGewinn.TabIndex = 137
        Me.GroupBox2.Controls.Add(Me.txtwStopPGewinn)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(270, 79)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 17)
        Me.Label26.TabIndex = 138
        Me.Label26.Text = "EUR"
        Me.GroupBox2.Controls.Add(Me.Label26)
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(10, 25)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(150, 17)
        Me.Label74.TabIndex = 139
        Me.Label74.Text = "Kurs kleiner als"
        Me.Verlusthinweis.Controls.Add(Me.Label74)
        '
        'txtwStopMKurs
        '
        Me.txtwStopMKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwStopMKurs.Location = New System.Drawing.Point(165, 22)
        Me.txtwStopMKurs.Name = "txtwStopMKurs"
        Me.txtwStopMKurs.Size = New System.Drawing.Size(100, 20)
        Me.txtwStopMKurs.TabIndex = 140
        Me.Verlusthinweis.Controls.Add(Me.txtwStopMKurs)
        '
        'LabelWhrgStop2
        '
        Me.LabelWhrgStop2.Location = New System.Drawing.Point(270, 25)
        Me.LabelWhrgStop2.Name = "LabelWhrgStop2"
        Me.LabelWhrgStop2.Size = New System.Drawing.Size(50, 17)
        Me.LabelWhrgStop2.TabIndex = 141
        Me.LabelWhrgStop2.Text = "EUR"
        Me.Verlusthinweis.Controls.Add(Me.LabelWhrgStop2)
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(10, 52)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(150, 17)
        Me.Label75.TabIndex = 142
        Me.Label75.Text = "Kursverlust größer als"
        Me.Verlusthinweis.Controls.Add(Me.Label75)
        '
        'txtpStopMProzent
        '
        Me.txtpStopMProzent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpStopMProzent.Location = New System.Drawing.Point(165, 49)
        Me.txtpStopMProzent.Name = "txtpStopMProzent"
        Me.txtpStopMProzent.Size = New System.Drawing.Size(100, 20)
        Me.txtpStopMProzent.TabIndex = 143
        Me.Verlusthinweis.Controls.Add(Me.txtpStopMProzent)
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(270, 52)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(50, 17)
        Me.Label76.TabIndex = 144
        Me.Label76.Text = "%"
        Me.Verlusthinweis.Controls.Add(Me.Label76)
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(10, 79)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(150, 17)
        Me.Label77.TabIndex = 145
        Me.Label77.Text = "Verlust größer als"
        Me.Verlusthinweis.Controls.Add(Me.Label77)
        '
        'txtwStopMGewinn
        '
        Me.txtwStopMGewinn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwStopMGewinn.Location = New System.Drawing.Point(165, 76)
        Me.txtwStopMGewinn.Name = "txtwStopMGewinn"
        Me.txtwStopMGewinn.Size = New System.Drawing.Size(100, 20)
        Me.txtwStopMGewinn.TabIndex = 146
        Me.Verlusthinweis.Controls.Add(Me.txtwStopMGewinn)
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(270, 79)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(50, 17)
        Me.Label78.TabIndex = 147
        Me.Label78.Text = "EUR"
        Me.Verlusthinweis.Controls.Add(Me.Label78)
        '
        'GroupControlHistKurse
        '
        Me.GroupControlHistKurse.Location = New System.Drawing.Point(5, 5)
        Me.GroupControlHistKurse.Name = "GroupControlHistKurse"
        Me.GroupControlHistKurse.Size = New System.Drawing.Size(560, 565)
        Me.GroupControlHistKurse.TabIndex = 148
        Me.GroupControlHistKurse.Text = "historische Kurse"
        Me.TabPageKurse.Controls.Add(Me.GroupControlHistKurse)
        '
        'DGV_Kurse
        '
        Me.DGV_Kurse.ContextMenuStrip = Me.ContextMenuStrip_Kurse
        Me.DGV_Kurse.Location = New System.Drawing.Point(10, 25)
        Me.DGV_Kurse.Name = "DGV_Kurse"
        Me.DGV_Kurse.Size = New System.Drawing.Size(410, 530)
        Me.DGV_Kurse.TabIndex = 149
        Me.GroupControlHistKurse.Controls.Add(Me.DGV_Kurse)
        '
        'but_KursNeu
        '
        Me.but_KursNeu.Location = New System.Drawing.Point(430, 25)
        Me.but_KursNeu.Name = "but_KursNeu"
        Me.but_KursNeu.Size = New System.Drawing.Size(120, 25)
        Me.but_KursNeu.TabIndex = 150
        Me.but_KursNeu.Text = "neu"
        Me.but_KursNeu.UseVisualStyleBackColor = True
        Me.GroupControlHistKurse.Controls.Add(Me.but_KursNeu)
        '
        'but_KursAendern
        '
        Me.but_KursAendern.Location = New System.Drawing.Point(430, 55)
        Me.but_KursAendern.Name = "but_KursAendern"
        Me.but_KursAendern.Size = New System.Drawing.Size(120, 25)
        Me.but_KursAendern.TabIndex = 151
        Me.but_KursAendern.Text = "ändern"
        Me.but_KursAendern.UseVisualStyleBackColor = True
        Me.GroupControlHistKurse.Controls.Add(Me.but_KursAendern)
        '
        'but_KursLoeschen
        '
        Me.but_KursLoeschen.Location = New System.Drawing.Point(430, 85)
        Me.but_KursLoeschen.Name = "but_KursLoeschen"
        Me.but_KursLoeschen.Size = New System.Drawing.Size(120, 25)
        Me.but_KursLoeschen.TabIndex = 152
        Me.but_KursLoeschen.Text = "löschen"
        Me.but_KursLoeschen.UseVisualStyleBackColor = True
        Me.GroupControlHistKurse.Controls.Add(Me.but_KursLoeschen)
        '
        'but_KurseLoeschen
        '
        Me.but_KurseLoeschen.Location = New System.Drawing.Point(430, 115)
        Me.but_KurseLoeschen.Name = "but_KurseLoeschen"
        Me.but_KurseLoeschen.Size = New System.Drawing.Size(120, 25)
        Me.but_KurseLoeschen.TabIndex = 153
        Me.but_KurseLoeschen.Text = "Kurse löschen ..."
        Me.but_KurseLoeschen.UseVisualStyleBackColor = True
        Me.GroupControlHistKurse.Controls.Add(Me.but_KurseLoeschen)
        '
        'but_KurseNeuEinlesen
        '
        Me.but_KurseNeuEinlesen.Location = New System.Drawing.Point(430, 145)
        Me.but_KurseNeuEinlesen.Name = "but_KurseNeuEinlesen"
        Me.but_KurseNeuEinlesen.Size = New System.Drawing.Size(120, 25)
        Me.but_KurseNeuEinlesen.TabIndex = 154
        Me.but_KurseNeuEinlesen.Text = "neu einlesen"
        Me.but_KurseNeuEinlesen.UseVisualStyleBackColor = True
        Me.GroupControlHistKurse.Controls.Add(Me.but_KurseNeuEinlesen)
        '
        'but_HistKursimport
        '
        Me.but_HistKursimport.Location = New System.Drawing.Point(430, 175)
        Me.but_HistKursimport.Name = "but_HistKursimport"
        Me.but_HistKursimport.Size = New System.Drawing.Size(120, 25)
        Me.but_HistKursimport.TabIndex = 155
        Me.but_HistKursimport.Text = "Import (CSV)"
        Me.but_HistKursimport.UseVisualStyleBackColor = True
        Me.GroupControlHistKurse.Controls.Add(Me.but_HistKursimport)
        '
        'but_HistKurs_ImportEinstellungen
        '
        Me.but_HistKurs_ImportEinstellungen.Location = New System.Drawing.Point(430, 205)
        Me.but_HistKurs_ImportEinstellungen.Name = "but_HistKurs_ImportEinstellungen"
        Me.but_HistKurs_ImportEinstellungen.Size = New System.Drawing.Size(120, 25)
        Me.but_HistKurs_ImportEinstellungen.TabIndex = 156
        Me.but_HistKurs_ImportEinstellungen.Text = "Import-Einstellungen"
        Me.but_HistKurs_ImportEinstellungen.UseVisualStyleBackColor = True
        Me.GroupControlHistKurse.Controls.Add(Me.but_HistKurs_ImportEinstellungen)
        '
        'GroupControlWaeKurse
        '
        Me.GroupControlWaeKurse.Location = New System.Drawing.Point(570, 5)
        Me.GroupControlWaeKurse.Name = "GroupControlWaeKurse"
        Me.GroupControlWaeKurse.Size = New System.Drawing.Size(415, 330)
        Me.GroupControlWaeKurse.TabIndex = 157
        Me.GroupControlWaeKurse.Text = "Devisenkurse"
        Me.TabPageKurse.Controls.Add(Me.GroupControlWaeKurse)
        '
        'DGV_WKurse
        '
        Me.DGV_WKurse.ContextMenuStrip = Me.ContextMenuStrip_WKurse
        Me.DGV_WKurse.Location = New System.Drawing.Point(10, 25)
        Me.DGV_WKurse.Name = "DGV_WKurse"
        Me.DGV_WKurse.Size = New System.Drawing.Size(260, 295)
        Me.DGV_WKurse.TabIndex = 158
        Me.GroupControlWaeKurse.Controls.Add(Me.DGV_WKurse)
        '
        'but_WKursNeu
        '
        Me.but_WKursNeu.Location = New System.Drawing.Point(280, 25)
        Me.but_WKursNeu.Name = "but_WKursNeu"
        Me.but_WKursNeu.Size = New System.Drawing.Size(125, 25)
        Me.but_WKursNeu.TabIndex = 159
        Me.but_WKursNeu.Text = "neu"
        Me.but_WKursNeu.UseVisualStyleBackColor = True
        Me.GroupControlWaeKurse.Controls.Add(Me.but_WKursNeu)
        '
        'but_WKursAendern
        '
        Me.but_WKursAendern.Location = New System.Drawing.Point(280, 55)
        Me.but_WKursAendern.Name = "but_WKursAendern"
        Me.but_WKursAendern.Size = New System.Drawing.Size(125, 25)
        Me.but_WKursAendern.TabIndex = 160
        Me.but_WKursAendern.Text = "ändern"
        Me.but_WKursAendern.UseVisualStyleBackColor = True
        Me.GroupControlWaeKurse.Controls.Add(Me.but_WKursAendern)
        '
        'but_WKursLoeschen
        '
        Me.but_WKursLoeschen.Location = New System.Drawing.Point(280, 85)
        Me.but_WKursLoeschen.Name = "but_WKursLoeschen"
        Me.but_WKursLoeschen.Size = New System.Drawing.Size(125, 25)
        Me.but_WKursLoeschen.TabIndex = 161
        Me.but_WKursLoeschen.Text = "löschen"
        Me.but_WKursLoeschen.UseVisualStyleBackColor = True
        Me.GroupControlWaeKurse.Controls.Add(Me.but_WKursLoeschen)
        '
        'but_HistWKursimport
        '
        Me.but_HistWKursimport.Location = New System.Drawing.Point(280, 115)
        Me.but_HistWKursimport.Name = "but_HistWKursimport"
        Me.but_HistWKursimport.Size = New System.Drawing.Size(125, 25)
        Me.but_HistWKursimport.TabIndex = 162
        Me.but_HistWKursimport.Text = "letzte 90 Tage laden"
        Me.but_HistWKursimport.UseVisualStyleBackColor = True
        Me.GroupControlWaeKurse.Controls.Add(Me.but_HistWKursimport)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(280, 145)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(125, 25)
        Me.Button2.TabIndex = 163
        Me.Button2.Text = "alle Währungen laden"
        Me.Button2.UseVisualStyleBackColor = True
        Me.GroupControlWaeKurse.Controls.Add(Me.Button2)
        '
        'GroupControlSplits
        '
        Me.GroupControlSplits.Location = New System.Drawing.Point(570, 340)
        Me.GroupControlSplits.Name = "GroupControlSplits"
        Me.GroupControlSplits.Size = New System.Drawing.Size(415, 230)
        Me.GroupControlSplits.TabIndex = 164
        Me.GroupControlSplits.Text = "Splits"
        Me.TabPageKurse.Controls.Add(Me.GroupControlSplits)
        '
        'DGV_Splits
        '
        Me.DGV_Splits.Location = New System.Drawing.Point(10, 25)
        Me.DGV_Splits.Name = "DGV_Splits"
        Me.DGV_Splits.Size = New System.Drawing.Size(260, 195)
        Me.DGV_Splits.TabIndex = 165
        Me.GroupControlSplits.Controls.Add(Me.DGV_Splits)
        '
        'but_Split
        '
        Me.but_Split.Location = New System.Drawing.Point(280, 25)
        Me.but_Split.Name = "but_Split"
        Me.but_Split.Size = New System.Drawing.Size(125, 25)
        Me.but_Split.TabIndex = 166
        Me.but_Split.Text = "Split erfassen"
        Me.but_Split.UseVisualStyleBackColor = True
        Me.GroupControlSplits.Controls.Add(Me.but_Split)
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(280, 55)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(125, 60)
        Me.Label67.TabIndex = 167
        Me.Label67.Text = "Aktiensplit oder Zusammenlegung im Verhältnis alt : neu"
        Me.GroupControlSplits.Controls.Add(Me.Label67)
        '
        'ChartControl1
        '
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.ContextMenuStrip = Me.ContextMenuStrip_Chart
        Me.ChartControl1.Location = New System.Drawing.Point(135, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.Size = New System.Drawing.Size(857, 574)
        Me.ChartControl1.TabIndex = 168
        ChartTitle1.Text = "Kursentwicklung"
        Me.ChartControl1.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        Me.ChartControl1.Series.AddRange(New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4, Series5, Series6})
        Me.ChartControl1.Legend.Visible = False
        Me.TabPageChart.Controls.Add(Me.ChartControl1)
        '
        'PanelEinstlg
        '
        Me.PanelEinstlg.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEinstlg.Location = New System.Drawing.Point(0, 0)
        Me.PanelEinstlg.Name = "PanelEinstlg"
        Me.PanelEinstlg.Size = New System.Drawing.Size(135, 574)
        Me.PanelEinstlg.TabIndex = 169
        Me.TabPageChart.Controls.Add(Me.PanelEinstlg)
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(135, 115)
        Me.Panel6.TabIndex = 170
        Me.PanelEinstlg.Controls.Add(Me.Panel6)
        '
        'rad_ChartKurse
        '
        Me.rad_ChartKurse.Checked = True
        Me.rad_ChartKurse.Location = New System.Drawing.Point(5, 5)
        Me.rad_ChartKurse.Name = "rad_ChartKurse"
        Me.rad_ChartKurse.Size = New System.Drawing.Size(125, 20)
        Me.rad_ChartKurse.TabIndex = 171
        Me.rad_ChartKurse.Text = "Kurse"
        Me.rad_ChartKurse.UseVisualStyleBackColor = True
        Me.Panel6.Controls.Add(Me.rad_ChartKurse)
        '
        'Rad_ChartStueck
        '
        Me.Rad_ChartStueck.Location = New System.Drawing.Point(5, 26)
        Me.Rad_ChartStueck.Name = "Rad_ChartStueck"
        Me.Rad_ChartStueck.Size = New System.Drawing.Size(125, 20)
        Me.Rad_ChartStueck.TabIndex = 172
        Me.Rad_ChartStueck.Text = "Stück"
        Me.Rad_ChartStueck.UseVisualStyleBackColor = True
        Me.Panel6.Controls.Add(Me.Rad_ChartStueck)
        '
        'rad_ChartWert
        '
        Me.rad_ChartWert.Location = New System.Drawing.Point(5, 47)
        Me.rad_ChartWert.Name = "rad_ChartWert"
        Me.rad_ChartWert.Size = New System.Drawing.Size(125, 20)
        Me.rad_ChartWert.TabIndex = 173
        Me.rad_ChartWert.Text = "Wert"
        Me.rad_ChartWert.UseVisualStyleBackColor = True
        Me.Panel6.Controls.Add(Me.rad_ChartWert)
        '
        'rad_Chart_GV
        '
        Me.rad_Chart_GV.Location = New System.Drawing.Point(5, 68)
        Me.rad_Chart_GV.Name = "rad_Chart_GV"
        Me.rad_Chart_GV.Size = New System.Drawing.Size(125, 20)
        Me.rad_Chart_GV.TabIndex = 174
        Me.rad_Chart_GV.Text = "Gewinn/Verlust"
        Me.rad_Chart_GV.UseVisualStyleBackColor = True
        Me.Panel6.Controls.Add(Me.rad_Chart_GV)
        '
        'rad_ChartWaehrung
        '
        Me.rad_ChartWaehrung.Location = New System.Drawing.Point(5, 89)
        Me.rad_ChartWaehrung.Name = "rad_ChartWaehrung"
        Me.rad_ChartWaehrung.Size = New System.Drawing.Size(125, 20)
        Me.rad_ChartWaehrung.TabIndex = 175
        Me.rad_ChartWaehrung.Text = "Devisenkurs"
        Me.rad_ChartWaehrung.UseVisualStyleBackColor = True
        Me.Panel6.Controls.Add(Me.rad_ChartWaehrung)
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(5, 120)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(125, 17)
        Me.Label73.TabIndex = 176
        Me.Label73.Text = "Zeitraum"
        Me.PanelEinstlg.Controls.Add(Me.Label73)
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(0, 137)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(135, 172)
        Me.Panel5.TabIndex = 177
        Me.PanelEinstlg.Controls.Add(Me.Panel5)
        '
        'rad_2Mon
        '
        Me.rad_2Mon.Location = New System.Drawing.Point(5, 3)
        Me.rad_2Mon.Name = "rad_2Mon"
        Me.rad_2Mon.Size = New System.Drawing.Size(125, 20)
        Me.rad_2Mon.TabIndex = 178
        Me.rad_2Mon.Text = "2 Monate"
        Me.rad_2Mon.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_2Mon)
        '
        'rad_6Mon
        '
        Me.rad_6Mon.Location = New System.Drawing.Point(5, 24)
        Me.rad_6Mon.Name = "rad_6Mon"
        Me.rad_6Mon.Size = New System.Drawing.Size(125, 20)
        Me.rad_6Mon.TabIndex = 179
        Me.rad_6Mon.Text = "6 Monate"
        Me.rad_6Mon.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_6Mon)
        '
        'rad_1J
        '
        Me.rad_1J.Location = New System.Drawing.Point(5, 45)
        Me.rad_1J.Name = "rad_1J"
        Me.rad_1J.Size = New System.Drawing.Size(125, 20)
        Me.rad_1J.TabIndex = 180
        Me.rad_1J.Text = "1 Jahr"
        Me.rad_1J.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_1J)
        '
        'rad_2J
        '
        Me.rad_2J.Location = New System.Drawing.Point(5, 66)
        Me.rad_2J.Name = "rad_2J"
        Me.rad_2J.Size = New System.Drawing.Size(125, 20)
        Me.rad_2J.TabIndex = 181
        Me.rad_2J.Text = "2 Jahre"
        Me.rad_2J.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_2J)
        '
        'rad_3J
        '
        Me.rad_3J.Location = New System.Drawing.Point(5, 87)
        Me.rad_3J.Name = "rad_3J"
        Me.rad_3J.Size = New System.Drawing.Size(125, 20)
        Me.rad_3J.TabIndex = 182
        Me.rad_3J.Text = "3 Jahre"
        Me.rad_3J.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_3J)
        '
        'rad_5J
        '
        Me.rad_5J.Location = New System.Drawing.Point(5, 108)
        Me.rad_5J.Name = "rad_5J"
        Me.rad_5J.Size = New System.Drawing.Size(125, 20)
        Me.rad_5J.TabIndex = 183
        Me.rad_5J.Text = "5 Jahre"
        Me.rad_5J.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_5J)
        '
        'rad_10J
        '
        Me.rad_10J.Location = New System.Drawing.Point(5, 129)
        Me.rad_10J.Name = "rad_10J"
        Me.rad_10J.Size = New System.Drawing.Size(125, 20)
        Me.rad_10J.TabIndex = 184
        Me.rad_10J.Text = "10 Jahre"
        Me.rad_10J.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_10J)
        '
        'rad_Alles
        '
        Me.rad_Alles.Checked = True
        Me.rad_Alles.Location = New System.Drawing.Point(5, 150)
        Me.rad_Alles.Name = "rad_Alles"
        Me.rad_Alles.Size = New System.Drawing.Size(125, 20)
        Me.rad_Alles.TabIndex = 185
        Me.rad_Alles.Text = "alles"
        Me.rad_Alles.UseVisualStyleBackColor = True
        Me.Panel5.Controls.Add(Me.rad_Alles)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(5, 312)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(125, 17)
        Me.Label22.TabIndex = 186
        Me.Label22.Text = "Darstellung"
        Me.PanelEinstlg.Controls.Add(Me.Label22)
        '
        'PanelChartTyp
        '
        Me.PanelChartTyp.Location = New System.Drawing.Point(0, 329)
        Me.PanelChartTyp.Name = "PanelChartTyp"
        Me.PanelChartTyp.Size = New System.Drawing.Size(135, 88)
        Me.PanelChartTyp.TabIndex = 187
        Me.PanelEinstlg.Controls.Add(Me.PanelChartTyp)
        '
        'rad_ALinie
        '
        Me.rad_ALinie.Checked = True
        Me.rad_ALinie.Location = New System.Drawing.Point(5, 3)
        Me.rad_ALinie.Name = "rad_ALinie"
        Me.rad_ALinie.Size = New System.Drawing.Size(125, 20)
        Me.rad_ALinie.TabIndex = 188
        Me.rad_ALinie.Text = "Linie"
        Me.rad_ALinie.UseVisualStyleBackColor = True
        Me.PanelChartTyp.Controls.Add(Me.rad_ALinie)
        '
        'rad_AStock
        '
        Me.rad_AStock.Location = New System.Drawing.Point(5, 24)
        Me.rad_AStock.Name = "rad_AStock"
        Me.rad_AStock.Size = New System.Drawing.Size(125, 20)
        Me.rad_AStock.TabIndex = 189
        Me.rad_AStock.Text = "Eröffnung/Schluss"
        Me.rad_AStock.UseVisualStyleBackColor = True
        Me.PanelChartTyp.Controls.Add(Me.rad_AStock)
        '
        'rad_ACandle
        '
        Me.rad_ACandle.Location = New System.Drawing.Point(5, 45)
        Me.rad_ACandle.Name = "rad_ACandle"
        Me.rad_ACandle.Size = New System.Drawing.Size(125, 20)
        Me.rad_ACandle.TabIndex = 190
        Me.rad_ACandle.Text = "Kerzen"
        Me.rad_ACandle.UseVisualStyleBackColor = True
        Me.PanelChartTyp.Controls.Add(Me.rad_ACandle)
        '
        'rad_ARangeBar
        '
        Me.rad_ARangeBar.Location = New System.Drawing.Point(5, 66)
        Me.rad_ARangeBar.Name = "rad_ARangeBar"
        Me.rad_ARangeBar.Size = New System.Drawing.Size(125, 20)
        Me.rad_ARangeBar.TabIndex = 191
        Me.rad_ARangeBar.Text = "Hoch/Tief"
        Me.rad_ARangeBar.UseVisualStyleBackColor = True
        Me.PanelChartTyp.Controls.Add(Me.rad_ARangeBar)
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(5, 420)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(125, 17)
        Me.Label72.TabIndex = 192
        Me.Label72.Text = "Y-Achse"
        Me.PanelEinstlg.Controls.Add(Me.Label72)
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(0, 437)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(135, 45)
        Me.Panel8.TabIndex = 193
        Me.PanelEinstlg.Controls.Add(Me.Panel8)
        '
        'Rad_Basis_0
        '
        Me.Rad_Basis_0.Checked = True
        Me.Rad_Basis_0.Location = New System.Drawing.Point(5, 3)
        Me.Rad_Basis_0.Name = "Rad_Basis_0"
        Me.Rad_Basis_0.Size = New System.Drawing.Size(125, 20)
        Me.Rad_Basis_0.TabIndex = 194
        Me.Rad_Basis_0.Text = "ab 0"
        Me.Rad_Basis_0.UseVisualStyleBackColor = True
        Me.Panel8.Controls.Add(Me.Rad_Basis_0)
        '
        'Rad_Basis_automatisch
        '
        Me.Rad_Basis_automatisch.Location = New System.Drawing.Point(5, 24)
        Me.Rad_Basis_automatisch.Name = "Rad_Basis_automatisch"
        Me.Rad_Basis_automatisch.Size = New System.Drawing.Size(125, 20)
        Me.Rad_Basis_automatisch.TabIndex = 195
        Me.Rad_Basis_automatisch.Text = "automatisch"
        Me.Rad_Basis_automatisch.UseVisualStyleBackColor = True
        Me.Panel8.Controls.Add(Me.Rad_Basis_automatisch)
        '
        'chk_UmsatzAnzeige
        '
        Me.chk_UmsatzAnzeige.Location = New System.Drawing.Point(5, 485)
        Me.chk_UmsatzAnzeige.Name = "chk_UmsatzAnzeige"
        Me.chk_UmsatzAnzeige.Size = New System.Drawing.Size(125, 20)
        Me.chk_UmsatzAnzeige.TabIndex = 196
        Me.chk_UmsatzAnzeige.Text = "Umsatz"
        Me.chk_UmsatzAnzeige.UseVisualStyleBackColor = True
        Me.PanelEinstlg.Controls.Add(Me.chk_UmsatzAnzeige)
        '
        'chk_2Series
        '
        Me.chk_2Series.Visible = False
        Me.chk_2Series.Location = New System.Drawing.Point(5, 506)
        Me.chk_2Series.Name = "chk_2Series"
        Me.chk_2Series.Size = New System.Drawing.Size(125, 20)
        Me.chk_2Series.TabIndex = 197
        Me.chk_2Series.Text = "+ G/V-Entw."
        Me.chk_2Series.UseVisualStyleBackColor = True
        Me.PanelEinstlg.Controls.Add(Me.chk_2Series)
        '
        'chk_KaufVerkaufAnzeige
        '
        Me.chk_KaufVerkaufAnzeige.Location = New System.Drawing.Point(5, 527)
        Me.chk_KaufVerkaufAnzeige.Name = "chk_KaufVerkaufAnzeige"
        Me.chk_KaufVerkaufAnzeige.Size = New System.Drawing.Size(125, 20)
        Me.chk_KaufVerkaufAnzeige.TabIndex = 198
        Me.chk_KaufVerkaufAnzeige.Text = "Käufe/Verkäufe"
        Me.chk_KaufVerkaufAnzeige.UseVisualStyleBackColor = True
        Me.PanelEinstlg.Controls.Add(Me.chk_KaufVerkaufAnzeige)
        '
        'but_aktualisieren
        '
        Me.but_aktualisieren.Location = New System.Drawing.Point(3, 549)
        Me.but_aktualisieren.Name = "but_aktualisieren"
        Me.but_aktualisieren.Size = New System.Drawing.Size(64, 23)
        Me.but_aktualisieren.TabIndex = 199
        Me.but_aktualisieren.Text = "neu"
        Me.but_aktualisieren.UseVisualStyleBackColor = True
        Me.PanelEinstlg.Controls.Add(Me.but_aktualisieren)
        '
        'but_DruckExport
        '
        Me.but_DruckExport.Location = New System.Drawing.Point(69, 549)
        Me.but_DruckExport.Name = "but_DruckExport"
        Me.but_DruckExport.Size = New System.Drawing.Size(64, 23)
        Me.but_DruckExport.TabIndex = 200
        Me.but_DruckExport.Text = "Drucken"
        Me.but_DruckExport.UseVisualStyleBackColor = True
        Me.PanelEinstlg.Controls.Add(Me.but_DruckExport)
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(992, 574)
        Me.WebBrowser1.TabIndex = 201
        Me.TabPageInternet.Controls.Add(Me.WebBrowser1)
        '
        'ContextMenuStrip_KVListe
        '
        Me.ContextMenuStrip_KVListe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip_KVListe.Name = "ContextMenuStrip_KVListe"
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Text = "ändern"
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Text = "neu"
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Text = "löschen"
        '
        'ContextMenu_Ertraege
        '
        Me.ContextMenu_Ertraege.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_ErtragNeu, Me.TSMI_ErtragAendern, Me.TSMI_ErtragLoeschen})
        Me.ContextMenu_Ertraege.Name = "ContextMenu_Ertraege"
        Me.TSMI_ErtragNeu.Name = "TSMI_ErtragNeu"
        Me.TSMI_ErtragNeu.Text = "neu"
        Me.TSMI_ErtragAendern.Name = "TSMI_ErtragAendern"
        Me.TSMI_ErtragAendern.Text = "ändern"
        Me.TSMI_ErtragLoeschen.Name = "TSMI_ErtragLoeschen"
        Me.TSMI_ErtragLoeschen.Text = "löschen"
        '
        'ContextMenuStrip_Kurse
        '
        Me.ContextMenuStrip_Kurse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KMI_KursNeu, Me.KMI_KursAendern, Me.KMI_KursLoeschen})
        Me.ContextMenuStrip_Kurse.Name = "ContextMenuStrip_Kurse"
        Me.KMI_KursNeu.Name = "KMI_KursNeu"
        Me.KMI_KursNeu.Text = "neu"
        Me.KMI_KursAendern.Name = "KMI_KursAendern"
        Me.KMI_KursAendern.Text = "ändern"
        Me.KMI_KursLoeschen.Name = "KMI_KursLoeschen"
        Me.KMI_KursLoeschen.Text = "löschen"
        '
        'ContextMenuStrip_WKurse
        '
        Me.ContextMenuStrip_WKurse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_WKurs_Neu, Me.TSMI_WKurs_Aendern, Me.TSMI_WKurs_Loeschen})
        Me.ContextMenuStrip_WKurse.Name = "ContextMenuStrip_WKurse"
        Me.TSMI_WKurs_Neu.Name = "TSMI_WKurs_Neu"
        Me.TSMI_WKurs_Neu.Text = "neu"
        Me.TSMI_WKurs_Aendern.Name = "TSMI_WKurs_Aendern"
        Me.TSMI_WKurs_Aendern.Text = "ändern"
        Me.TSMI_WKurs_Loeschen.Name = "TSMI_WKurs_Loeschen"
        Me.TSMI_WKurs_Loeschen.Text = "löschen"
        '
        'ContextMenuStrip_Chart
        '
        Me.ContextMenuStrip_Chart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarkerPunkteAnzeigenTSMI})
        Me.ContextMenuStrip_Chart.Name = "ContextMenuStrip_Chart"
        Me.MarkerPunkteAnzeigenTSMI.Name = "MarkerPunkteAnzeigenTSMI"
        Me.MarkerPunkteAnzeigenTSMI.Text = "Markerpunkte anzeigen"
        Me.NeuAnlegenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KaufToolStripMenuItem, Me.VerkaufToolStripMenuItem, Me.EndfaelligbuchungToolStripMenuItem})
        Me.KaufToolStripMenuItem.Name = "KaufToolStripMenuItem"
        Me.KaufToolStripMenuItem.Text = "Kauf"
        Me.VerkaufToolStripMenuItem.Name = "VerkaufToolStripMenuItem"
        Me.VerkaufToolStripMenuItem.Text = "Verkauf"
        Me.EndfaelligbuchungToolStripMenuItem.Name = "EndfaelligbuchungToolStripMenuItem"
        Me.EndfaelligbuchungToolStripMenuItem.Text = "Endfälligkeit buchen"
        '
        'Form_Wertpapier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.but_abbrechen
        Me.ClientSize = New System.Drawing.Size(1000, 670)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Wertpapier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Aktie/Fonds/Anleihen"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_KaufVerkauf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Ertraege, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Kurse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_WKurse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Splits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_KVListe.ResumeLayout(False)
        Me.ContextMenu_Ertraege.ResumeLayout(False)
        Me.ContextMenuStrip_Kurse.ResumeLayout(False)
        Me.ContextMenuStrip_WKurse.ResumeLayout(False)
        Me.ContextMenuStrip_Chart.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.PanelChartTyp.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.PanelEinstlg.ResumeLayout(False)
        Me.GroupControlSplits.ResumeLayout(False)
        Me.GroupControlWaeKurse.ResumeLayout(False)
        Me.GroupControlHistKurse.ResumeLayout(False)
        Me.Verlusthinweis.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupControlStop.ResumeLayout(False)
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl11.ResumeLayout(False)
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl4.ResumeLayout(False)
        Me.PanelAktKurs1.ResumeLayout(False)
        Me.PanelWaehrung.ResumeLayout(False)
        Me.GroupControl2.ResumeLayout(False)
        Me.TabPageInformationen.ResumeLayout(False)
        Me.TabPageDokumente.ResumeLayout(False)
        Me.TabPageInternet.ResumeLayout(False)
        Me.TabPageChart.ResumeLayout(False)
        Me.TabPageKurse.ResumeLayout(False)
        Me.TabPageWP2.ResumeLayout(False)
        Me.TabPageWP1.ResumeLayout(False)
        Me.TabPage_KVE_Liste.ResumeLayout(False)
        Me.TabPageKV1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
