Partial Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim XyDiagram As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim ConstantLine2 As DevExpress.XtraCharts.ConstantLine = New DevExpress.XtraCharts.ConstantLine()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedAreaSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2000, 1, 1, 0, 0, 0, 0), New Object() {CType(0, Object)})
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2001, 1, 1, 0, 0, 0, 0), New Object() {CType(0, Object)})
        Dim StackedAreaSeriesView3 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView()
        Dim StackedAreaSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim StackedAreaSeriesView4 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView()
        Dim ChartTitle20 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim ConstantLine4 As DevExpress.XtraCharts.ConstantLine = New DevExpress.XtraCharts.ConstantLine()
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedAreaSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2000, 1, 1, 0, 0, 0, 0), New Object() {CType(0, Object)})
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2001, 1, 1, 0, 0, 0, 0), New Object() {CType(0, Object)})
        Dim StackedAreaSeriesView5 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedAreaSeriesLabel4 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2000, 1, 1, 0, 0, 0, 0), New Object() {CType(0, Object)})
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2001, 1, 1, 0, 0, 0, 0), New Object() {CType(0, Object)})
        Dim StackedAreaSeriesView6 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView()
        Dim StackedAreaSeriesLabel5 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim StackedAreaSeriesView7 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView()
        Dim ChartTitle22 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim ChartTitle19 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ImmoAnnuDarlehen))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txt_Memo = New System.Windows.Forms.TextBox()
        Me.GroupControl_Aktuell = New DevExpress.XtraEditors.GroupControl()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label_aktAnnZi = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lbl_Darlehensart = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblpTilgungssatzAkt = New System.Windows.Forms.Label()
        Me.Label_aktTilgungssatz = New System.Windows.Forms.Label()
        Me.lbldvoraussDarlEnde = New System.Windows.Forms.Label()
        Me.lblwWertAktuell = New System.Windows.Forms.Label()
        Me.lbl_IntervallAllMon = New System.Windows.Forms.Label()
        Me.lbldWertDatum = New System.Windows.Forms.Label()
        Me.lblwBetrag = New System.Windows.Forms.Label()
        Me.lblpZinssatz = New System.Windows.Forms.Label()
        Me.lbldZinsFestBis = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.lbl_Zinsberechnungsart = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_DarlTyp = New System.Windows.Forms.Label()
        Me.comiDarlTyp = New System.Windows.Forms.ComboBox()
        Me.lbl_StartIntervall = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbldStartZinsFestBis = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lbldVertragsende = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbldfaellig1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblwStartAnnuitaet = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblpAnfangstilgungP1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblpStartEffektivzins = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblpStartzinssatz = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblwGebuehr1B = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblwGebuehr1A = New System.Windows.Forms.Label()
        Me.Label_5 = New System.Windows.Forms.Label()
        Me.lblwDisagio = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblpGebuehrP1B = New System.Windows.Forms.Label()
        Me.Lbl_Intervall = New System.Windows.Forms.Label()
        Me.lblpGebuehrP1A = New System.Windows.Forms.Label()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.lblpAuszahlungP = New System.Windows.Forms.Label()
        Me.comiStartIntervall = New System.Windows.Forms.ComboBox()
        Me.lblpDisagioP = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblwStartwert = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.But_Darlehen_berechnen = New System.Windows.Forms.Button()
        Me.comiZinsberechnungsart = New System.Windows.Forms.ComboBox()
        Me.lbl_Zinsen = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbl_Darlehensende = New System.Windows.Forms.Label()
        Me.Label_3 = New System.Windows.Forms.Label()
        Me.lblwAuszahlung = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.comiAusgKategorie = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.comiKontoNR = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.comiZahlungsart = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label()
        Me.but_wahlNeu = New System.Windows.Forms.Button()
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox()
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox()
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.but_Details = New System.Windows.Forms.Button()
        Me.LabelFehlerImDarlehen = New System.Windows.Forms.Label()
        Me.TabPage_Aenddaten = New System.Windows.Forms.TabPage()
        Me.DGV_Aend = New System.Windows.Forms.DataGridView()
        Me.CMS_DAend = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuAnlegenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.AendernTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.LoeschenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_NeuDisagioGebuehr = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.but_NeuSondertilgung = New System.Windows.Forms.Button()
        Me.but_NeuKontostand = New System.Windows.Forms.Button()
        Me.but_NeuRate = New System.Windows.Forms.Button()
        Me.but_NeuZinssatz = New System.Windows.Forms.Button()
        Me.but_NeuAuszahlung = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.but_Loeschen_DAenderg = New System.Windows.Forms.Button()
        Me.but_Aendern = New System.Windows.Forms.Button()
        Me.but_Neu = New System.Windows.Forms.Button()
        Me.TabPage_Tilgungsplan = New System.Windows.Forms.TabPage()
        Me.But_heute = New System.Windows.Forms.Button()
        Me.DGV_TP = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPageChartKapital = New System.Windows.Forms.TabPage()
        Me.ChartControlDarlehensstand = New DevExpress.XtraCharts.ChartControl()
        Me.TabPageChartAnnuitaet = New System.Windows.Forms.TabPage()
        Me.ChartControl_Annuitaet = New DevExpress.XtraCharts.ChartControl()
        Me.TabPageKreditsicherheiten = New System.Windows.Forms.TabPage()
        Me.TabPageDokumente = New System.Windows.Forms.TabPage()
        Me.TabPageInformationen = New System.Windows.Forms.TabPage()
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox()
        Me.but_ReportTPEntwicklung = New System.Windows.Forms.Button()
        Me.but_ExcelExport_TP = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip_Dok = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DokAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DokAendernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DokNeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DokLoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_loeschen = New System.Windows.Forms.Button()
        Me.Lbl_Uebs = New System.Windows.Forms.Label()
        Me.but_TEST_Tilgungsplan = New System.Windows.Forms.Button()
        Me.but_OK = New System.Windows.Forms.Button()
        Me.but_Speichern = New System.Windows.Forms.Button()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.but_KontoAufloesen = New System.Windows.Forms.Button()
        Me.but_Report = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl_Aktuell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Aktuell.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.TabPage_Aenddaten.SuspendLayout()
        CType(Me.DGV_Aend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_DAend.SuspendLayout()
        Me.TabPage_Tilgungsplan.SuspendLayout()
        CType(Me.DGV_TP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageChartKapital.SuspendLayout()
        CType(Me.ChartControlDarlehensstand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageChartAnnuitaet.SuspendLayout()
        CType(Me.ChartControl_Annuitaet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Dok.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage_Aenddaten)
        Me.TabControl1.Controls.Add(Me.TabPage_Tilgungsplan)
        Me.TabControl1.Controls.Add(Me.TabPageChartKapital)
        Me.TabControl1.Controls.Add(Me.TabPageChartAnnuitaet)
        Me.TabControl1.Controls.Add(Me.TabPageKreditsicherheiten)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(87, 22)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(992, 616)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.GroupControl_Aktuell)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Controls.Add(Me.LabelFehlerImDarlehen)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(984, 586)
        Me.TabPage1.TabIndex = 10
        Me.TabPage1.Text = "Darlehensdaten"
        '
        'GroupControl4
        '
        Me.GroupControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.GroupControl4.Controls.Add(Me.txt_Memo)
        Me.GroupControl4.Location = New System.Drawing.Point(10, 483)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(962, 97)
        Me.GroupControl4.TabIndex = 679
        Me.GroupControl4.Text = "Zusatzinfos, besondere Vereinbarungen"
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Memo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(2, 20)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(958, 75)
        Me.txt_Memo.TabIndex = 3
        '
        'GroupControl_Aktuell
        '
        Me.GroupControl_Aktuell.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.GroupControl_Aktuell.Controls.Add(Me.Label24)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label47)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label20)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label46)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label_aktAnnZi)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label33)
        Me.GroupControl_Aktuell.Controls.Add(Me.lbl_Darlehensart)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label32)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label26)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label19)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label22)
        Me.GroupControl_Aktuell.Controls.Add(Me.lblpTilgungssatzAkt)
        Me.GroupControl_Aktuell.Controls.Add(Me.Label_aktTilgungssatz)
        Me.GroupControl_Aktuell.Controls.Add(Me.lbldvoraussDarlEnde)
        Me.GroupControl_Aktuell.Controls.Add(Me.lblwWertAktuell)
        Me.GroupControl_Aktuell.Controls.Add(Me.lbl_IntervallAllMon)
        Me.GroupControl_Aktuell.Controls.Add(Me.lbldWertDatum)
        Me.GroupControl_Aktuell.Controls.Add(Me.lblwBetrag)
        Me.GroupControl_Aktuell.Controls.Add(Me.lblpZinssatz)
        Me.GroupControl_Aktuell.Controls.Add(Me.lbldZinsFestBis)
        Me.GroupControl_Aktuell.Location = New System.Drawing.Point(665, 10)
        Me.GroupControl_Aktuell.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl_Aktuell.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl_Aktuell.Name = "GroupControl_Aktuell"
        Me.GroupControl_Aktuell.Size = New System.Drawing.Size(307, 449)
        Me.GroupControl_Aktuell.TabIndex = 679
        Me.GroupControl_Aktuell.Text = "Aktuelle Darlehensdaten"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(18, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 15)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "Darlehens Art"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(18, 316)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(121, 20)
        Me.Label47.TabIndex = 182
        Me.Label47.Text = "Rückzahlung"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(18, 369)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 15)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "Intervall"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(18, 181)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(121, 20)
        Me.Label46.TabIndex = 181
        Me.Label46.Text = "Zinsen / Konditionen"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_aktAnnZi
        '
        Me.Label_aktAnnZi.AutoSize = True
        Me.Label_aktAnnZi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_aktAnnZi.Location = New System.Drawing.Point(18, 347)
        Me.Label_aktAnnZi.Name = "Label_aktAnnZi"
        Me.Label_aktAnnZi.Size = New System.Drawing.Size(51, 15)
        Me.Label_aktAnnZi.TabIndex = 37
        Me.Label_aktAnnZi.Text = "Annuität"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(18, 95)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 15)
        Me.Label33.TabIndex = 48
        Me.Label33.Text = "ermittelt am"
        '
        'lbl_Darlehensart
        '
        Me.lbl_Darlehensart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Darlehensart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Darlehensart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Darlehensart.Location = New System.Drawing.Point(139, 43)
        Me.lbl_Darlehensart.Name = "lbl_Darlehensart"
        Me.lbl_Darlehensart.Size = New System.Drawing.Size(133, 21)
        Me.lbl_Darlehensart.TabIndex = 208
        Me.lbl_Darlehensart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(18, 392)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(112, 15)
        Me.Label32.TabIndex = 47
        Me.Label32.Text = "vorauss. Darl.Ende"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(18, 71)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(97, 15)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "Darlehensstand"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(18, 234)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 15)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "Zins fest bis"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(18, 210)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 15)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Zinssatz p.a. %"
        '
        'lblpTilgungssatzAkt
        '
        Me.lblpTilgungssatzAkt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpTilgungssatzAkt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpTilgungssatzAkt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpTilgungssatzAkt.Location = New System.Drawing.Point(139, 412)
        Me.lblpTilgungssatzAkt.Name = "lblpTilgungssatzAkt"
        Me.lblpTilgungssatzAkt.Size = New System.Drawing.Size(100, 21)
        Me.lblpTilgungssatzAkt.TabIndex = 208
        Me.lblpTilgungssatzAkt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_aktTilgungssatz
        '
        Me.Label_aktTilgungssatz.AutoSize = True
        Me.Label_aktTilgungssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_aktTilgungssatz.Location = New System.Drawing.Point(18, 415)
        Me.Label_aktTilgungssatz.Name = "Label_aktTilgungssatz"
        Me.Label_aktTilgungssatz.Size = New System.Drawing.Size(104, 15)
        Me.Label_aktTilgungssatz.TabIndex = 33
        Me.Label_aktTilgungssatz.Text = "Tilgungssatz in %"
        '
        'lbldvoraussDarlEnde
        '
        Me.lbldvoraussDarlEnde.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbldvoraussDarlEnde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldvoraussDarlEnde.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldvoraussDarlEnde.Location = New System.Drawing.Point(139, 389)
        Me.lbldvoraussDarlEnde.Name = "lbldvoraussDarlEnde"
        Me.lbldvoraussDarlEnde.Size = New System.Drawing.Size(100, 21)
        Me.lbldvoraussDarlEnde.TabIndex = 208
        Me.lbldvoraussDarlEnde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblwWertAktuell
        '
        Me.lblwWertAktuell.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwWertAktuell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwWertAktuell.Location = New System.Drawing.Point(139, 68)
        Me.lblwWertAktuell.Name = "lblwWertAktuell"
        Me.lblwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.lblwWertAktuell.TabIndex = 208
        Me.lblwWertAktuell.Text = "0,00"
        Me.lblwWertAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_IntervallAllMon
        '
        Me.lbl_IntervallAllMon.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_IntervallAllMon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_IntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_IntervallAllMon.Location = New System.Drawing.Point(139, 366)
        Me.lbl_IntervallAllMon.Name = "lbl_IntervallAllMon"
        Me.lbl_IntervallAllMon.Size = New System.Drawing.Size(100, 21)
        Me.lbl_IntervallAllMon.TabIndex = 208
        Me.lbl_IntervallAllMon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbldWertDatum
        '
        Me.lbldWertDatum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbldWertDatum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldWertDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldWertDatum.Location = New System.Drawing.Point(139, 92)
        Me.lbldWertDatum.Name = "lbldWertDatum"
        Me.lbldWertDatum.Size = New System.Drawing.Size(100, 21)
        Me.lbldWertDatum.TabIndex = 208
        Me.lbldWertDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblwBetrag
        '
        Me.lblwBetrag.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwBetrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBetrag.Location = New System.Drawing.Point(139, 344)
        Me.lblwBetrag.Name = "lblwBetrag"
        Me.lblwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.lblwBetrag.TabIndex = 208
        Me.lblwBetrag.Text = "0,00"
        Me.lblwBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblpZinssatz
        '
        Me.lblpZinssatz.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpZinssatz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpZinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpZinssatz.Location = New System.Drawing.Point(139, 207)
        Me.lblpZinssatz.Name = "lblpZinssatz"
        Me.lblpZinssatz.Size = New System.Drawing.Size(100, 21)
        Me.lblpZinssatz.TabIndex = 208
        Me.lblpZinssatz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbldZinsFestBis
        '
        Me.lbldZinsFestBis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbldZinsFestBis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldZinsFestBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldZinsFestBis.Location = New System.Drawing.Point(139, 231)
        Me.lbldZinsFestBis.Name = "lbldZinsFestBis"
        Me.lbldZinsFestBis.Size = New System.Drawing.Size(100, 21)
        Me.lbldZinsFestBis.TabIndex = 208
        Me.lbldZinsFestBis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl2
        '
        Me.GroupControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.GroupControl2.Controls.Add(Me.lbl_Zinsberechnungsart)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Controls.Add(Me.lbl_DarlTyp)
        Me.GroupControl2.Controls.Add(Me.comiDarlTyp)
        Me.GroupControl2.Controls.Add(Me.lbl_StartIntervall)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Controls.Add(Me.lbldStartZinsFestBis)
        Me.GroupControl2.Controls.Add(Me.Label25)
        Me.GroupControl2.Controls.Add(Me.lbldVertragsende)
        Me.GroupControl2.Controls.Add(Me.Label13)
        Me.GroupControl2.Controls.Add(Me.lbldfaellig1)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.lblwStartAnnuitaet)
        Me.GroupControl2.Controls.Add(Me.Label27)
        Me.GroupControl2.Controls.Add(Me.lblpAnfangstilgungP1)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.lblpStartEffektivzins)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.lblpStartzinssatz)
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.lblwGebuehr1B)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.lblwGebuehr1A)
        Me.GroupControl2.Controls.Add(Me.Label_5)
        Me.GroupControl2.Controls.Add(Me.lblwDisagio)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.lblpGebuehrP1B)
        Me.GroupControl2.Controls.Add(Me.Lbl_Intervall)
        Me.GroupControl2.Controls.Add(Me.lblpGebuehrP1A)
        Me.GroupControl2.Controls.Add(Me.Lbl_Rate)
        Me.GroupControl2.Controls.Add(Me.lblpAuszahlungP)
        Me.GroupControl2.Controls.Add(Me.comiStartIntervall)
        Me.GroupControl2.Controls.Add(Me.lblpDisagioP)
        Me.GroupControl2.Controls.Add(Me.Label15)
        Me.GroupControl2.Controls.Add(Me.lblwStartwert)
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.But_Darlehen_berechnen)
        Me.GroupControl2.Controls.Add(Me.comiZinsberechnungsart)
        Me.GroupControl2.Controls.Add(Me.lbl_Zinsen)
        Me.GroupControl2.Controls.Add(Me.Label18)
        Me.GroupControl2.Controls.Add(Me.lbl_Darlehensende)
        Me.GroupControl2.Controls.Add(Me.Label_3)
        Me.GroupControl2.Controls.Add(Me.lblwAuszahlung)
        Me.GroupControl2.Controls.Add(Me.Label16)
        Me.GroupControl2.Controls.Add(Me.Label29)
        Me.GroupControl2.Controls.Add(Me.Label12)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Controls.Add(Me.Label28)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Controls.Add(Me.Label35)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.GroupControl2.Controls.Add(Me.Label34)
        Me.GroupControl2.Location = New System.Drawing.Point(307, 10)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(347, 449)
        Me.GroupControl2.TabIndex = 679
        Me.GroupControl2.Text = "Ursprüngliche Darlehensdaten / Ausgangsdaten"
        '
        'lbl_Zinsberechnungsart
        '
        Me.lbl_Zinsberechnungsart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Zinsberechnungsart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Zinsberechnungsart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zinsberechnungsart.Location = New System.Drawing.Point(141, 258)
        Me.lbl_Zinsberechnungsart.Name = "lbl_Zinsberechnungsart"
        Me.lbl_Zinsberechnungsart.Size = New System.Drawing.Size(189, 21)
        Me.lbl_Zinsberechnungsart.TabIndex = 211
        Me.lbl_Zinsberechnungsart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(10, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Darlehens-Art"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DarlTyp
        '
        Me.lbl_DarlTyp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_DarlTyp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DarlTyp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DarlTyp.Location = New System.Drawing.Point(141, 47)
        Me.lbl_DarlTyp.Name = "lbl_DarlTyp"
        Me.lbl_DarlTyp.Size = New System.Drawing.Size(174, 21)
        Me.lbl_DarlTyp.TabIndex = 210
        Me.lbl_DarlTyp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiDarlTyp
        '
        Me.comiDarlTyp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.comiDarlTyp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiDarlTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiDarlTyp.Enabled = False
        Me.comiDarlTyp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiDarlTyp.Location = New System.Drawing.Point(141, 47)
        Me.comiDarlTyp.Name = "comiDarlTyp"
        Me.comiDarlTyp.Size = New System.Drawing.Size(189, 23)
        Me.comiDarlTyp.TabIndex = 0
        Me.comiDarlTyp.Visible = False
        '
        'lbl_StartIntervall
        '
        Me.lbl_StartIntervall.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_StartIntervall.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StartIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StartIntervall.Location = New System.Drawing.Point(141, 371)
        Me.lbl_StartIntervall.Name = "lbl_StartIntervall"
        Me.lbl_StartIntervall.Size = New System.Drawing.Size(100, 21)
        Me.lbl_StartIntervall.TabIndex = 210
        Me.lbl_StartIntervall.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 213)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 15)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Start-Zinssatz p.a. %"
        '
        'lbldStartZinsFestBis
        '
        Me.lbldStartZinsFestBis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbldStartZinsFestBis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldStartZinsFestBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldStartZinsFestBis.Location = New System.Drawing.Point(141, 234)
        Me.lbldStartZinsFestBis.Name = "lbldStartZinsFestBis"
        Me.lbldStartZinsFestBis.Size = New System.Drawing.Size(100, 21)
        Me.lbldStartZinsFestBis.TabIndex = 209
        Me.lbldStartZinsFestBis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 237)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 15)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "fest bis"
        '
        'lbldVertragsende
        '
        Me.lbldVertragsende.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbldVertragsende.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldVertragsende.Location = New System.Drawing.Point(141, 421)
        Me.lbldVertragsende.Name = "lbldVertragsende"
        Me.lbldVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.lbldVertragsende.TabIndex = 209
        Me.lbldVertragsende.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(28, 121)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 21)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Disagio"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbldfaellig1
        '
        Me.lbldfaellig1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbldfaellig1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldfaellig1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldfaellig1.Location = New System.Drawing.Point(141, 399)
        Me.lbldfaellig1.Name = "lbldfaellig1"
        Me.lbldfaellig1.Size = New System.Drawing.Size(100, 21)
        Me.lbldfaellig1.TabIndex = 209
        Me.lbldfaellig1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(127, 21)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = "Bearbeitungsgebühr"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwStartAnnuitaet
        '
        Me.lblwStartAnnuitaet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwStartAnnuitaet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwStartAnnuitaet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwStartAnnuitaet.Location = New System.Drawing.Point(141, 347)
        Me.lblwStartAnnuitaet.Name = "lblwStartAnnuitaet"
        Me.lblwStartAnnuitaet.Size = New System.Drawing.Size(100, 21)
        Me.lblwStartAnnuitaet.TabIndex = 209
        Me.lblwStartAnnuitaet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(197, 125)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(18, 15)
        Me.Label27.TabIndex = 159
        Me.Label27.Text = "%"
        '
        'lblpAnfangstilgungP1
        '
        Me.lblpAnfangstilgungP1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpAnfangstilgungP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpAnfangstilgungP1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpAnfangstilgungP1.Location = New System.Drawing.Point(141, 323)
        Me.lblpAnfangstilgungP1.Name = "lblpAnfangstilgungP1"
        Me.lblpAnfangstilgungP1.Size = New System.Drawing.Size(100, 21)
        Me.lblpAnfangstilgungP1.TabIndex = 209
        Me.lblpAnfangstilgungP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(197, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 15)
        Me.Label8.TabIndex = 162
        Me.Label8.Text = "%"
        '
        'lblpStartEffektivzins
        '
        Me.lblpStartEffektivzins.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpStartEffektivzins.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpStartEffektivzins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpStartEffektivzins.Location = New System.Drawing.Point(141, 282)
        Me.lblpStartEffektivzins.Name = "lblpStartEffektivzins"
        Me.lblpStartEffektivzins.Size = New System.Drawing.Size(100, 21)
        Me.lblpStartEffektivzins.TabIndex = 209
        Me.lblpStartEffektivzins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblpStartEffektivzins.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(247, 213)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 15)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "%"
        '
        'lblpStartzinssatz
        '
        Me.lblpStartzinssatz.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpStartzinssatz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpStartzinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpStartzinssatz.Location = New System.Drawing.Point(141, 210)
        Me.lblpStartzinssatz.Name = "lblpStartzinssatz"
        Me.lblpStartzinssatz.Size = New System.Drawing.Size(100, 21)
        Me.lblpStartzinssatz.TabIndex = 209
        Me.lblpStartzinssatz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 169)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 21)
        Me.Label17.TabIndex = 168
        Me.Label17.Text = "Schätzgebühr"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwGebuehr1B
        '
        Me.lblwGebuehr1B.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwGebuehr1B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwGebuehr1B.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwGebuehr1B.Location = New System.Drawing.Point(215, 169)
        Me.lblwGebuehr1B.Name = "lblwGebuehr1B"
        Me.lblwGebuehr1B.Size = New System.Drawing.Size(100, 21)
        Me.lblwGebuehr1B.TabIndex = 208
        Me.lblwGebuehr1B.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(197, 172)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 15)
        Me.Label14.TabIndex = 171
        Me.Label14.Text = "%"
        '
        'lblwGebuehr1A
        '
        Me.lblwGebuehr1A.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwGebuehr1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwGebuehr1A.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwGebuehr1A.Location = New System.Drawing.Point(215, 145)
        Me.lblwGebuehr1A.Name = "lblwGebuehr1A"
        Me.lblwGebuehr1A.Size = New System.Drawing.Size(100, 21)
        Me.lblwGebuehr1A.TabIndex = 208
        Me.lblwGebuehr1A.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_5
        '
        Me.Label_5.AutoSize = True
        Me.Label_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_5.Location = New System.Drawing.Point(8, 402)
        Me.Label_5.Name = "Label_5"
        Me.Label_5.Size = New System.Drawing.Size(104, 15)
        Me.Label_5.TabIndex = 6
        Me.Label_5.Text = "Datum erste Rate"
        '
        'lblwDisagio
        '
        Me.lblwDisagio.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwDisagio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwDisagio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwDisagio.Location = New System.Drawing.Point(215, 121)
        Me.lblwDisagio.Name = "lblwDisagio"
        Me.lblwDisagio.Size = New System.Drawing.Size(100, 21)
        Me.lblwDisagio.TabIndex = 208
        Me.lblwDisagio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 305)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 20)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Rückzahlung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'lblpGebuehrP1B
        '
        Me.lblpGebuehrP1B.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpGebuehrP1B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpGebuehrP1B.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpGebuehrP1B.Location = New System.Drawing.Point(141, 169)
        Me.lblpGebuehrP1B.Name = "lblpGebuehrP1B"
        Me.lblpGebuehrP1B.Size = New System.Drawing.Size(58, 21)
        Me.lblpGebuehrP1B.TabIndex = 208
        Me.lblpGebuehrP1B.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Intervall
        '
        Me.Lbl_Intervall.AutoSize = True
        Me.Lbl_Intervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Intervall.Location = New System.Drawing.Point(23, 374)
        Me.Lbl_Intervall.Name = "Lbl_Intervall"
        Me.Lbl_Intervall.Size = New System.Drawing.Size(49, 15)
        Me.Lbl_Intervall.TabIndex = 21
        Me.Lbl_Intervall.Text = "Intervall"
        '
        'lblpGebuehrP1A
        '
        Me.lblpGebuehrP1A.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpGebuehrP1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpGebuehrP1A.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpGebuehrP1A.Location = New System.Drawing.Point(141, 145)
        Me.lblpGebuehrP1A.Name = "lblpGebuehrP1A"
        Me.lblpGebuehrP1A.Size = New System.Drawing.Size(58, 21)
        Me.lblpGebuehrP1A.TabIndex = 208
        Me.lblpGebuehrP1A.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rate.Location = New System.Drawing.Point(23, 350)
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Size = New System.Drawing.Size(33, 15)
        Me.Lbl_Rate.TabIndex = 20
        Me.Lbl_Rate.Text = "Rate"
        Me.ToolTip1.SetToolTip(Me.Lbl_Rate, "Zins und Tilgung (Annuität pro Intervall)")
        '
        'lblpAuszahlungP
        '
        Me.lblpAuszahlungP.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpAuszahlungP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpAuszahlungP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpAuszahlungP.Location = New System.Drawing.Point(141, 98)
        Me.lblpAuszahlungP.Name = "lblpAuszahlungP"
        Me.lblpAuszahlungP.Size = New System.Drawing.Size(58, 21)
        Me.lblpAuszahlungP.TabIndex = 208
        Me.lblpAuszahlungP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comiStartIntervall
        '
        Me.comiStartIntervall.BackColor = System.Drawing.Color.WhiteSmoke
        Me.comiStartIntervall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiStartIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiStartIntervall.Enabled = False
        Me.comiStartIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiStartIntervall.FormattingEnabled = True
        Me.comiStartIntervall.Location = New System.Drawing.Point(141, 371)
        Me.comiStartIntervall.Name = "comiStartIntervall"
        Me.comiStartIntervall.Size = New System.Drawing.Size(189, 23)
        Me.comiStartIntervall.TabIndex = 14
        Me.comiStartIntervall.Visible = False
        '
        'lblpDisagioP
        '
        Me.lblpDisagioP.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpDisagioP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpDisagioP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpDisagioP.Location = New System.Drawing.Point(141, 121)
        Me.lblpDisagioP.Name = "lblpDisagioP"
        Me.lblpDisagioP.Size = New System.Drawing.Size(58, 21)
        Me.lblpDisagioP.TabIndex = 208
        Me.lblpDisagioP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(10, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 20)
        Me.Label15.TabIndex = 180
        Me.Label15.Text = "Zinsen / Konditionen"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Visible = False
        '
        'lblwStartwert
        '
        Me.lblwStartwert.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwStartwert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwStartwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwStartwert.Location = New System.Drawing.Point(141, 73)
        Me.lblwStartwert.Name = "lblwStartwert"
        Me.lblwStartwert.Size = New System.Drawing.Size(174, 21)
        Me.lblwStartwert.TabIndex = 208
        Me.lblwStartwert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(318, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 15)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "€"
        '
        'But_Darlehen_berechnen
        '
        Me.But_Darlehen_berechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Darlehen_berechnen.Location = New System.Drawing.Point(141, 21)
        Me.But_Darlehen_berechnen.Name = "But_Darlehen_berechnen"
        Me.But_Darlehen_berechnen.Size = New System.Drawing.Size(174, 23)
        Me.But_Darlehen_berechnen.TabIndex = 0
        Me.But_Darlehen_berechnen.Text = "Darlehen erfassen"
        Me.But_Darlehen_berechnen.UseVisualStyleBackColor = True
        '
        'comiZinsberechnungsart
        '
        Me.comiZinsberechnungsart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.comiZinsberechnungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZinsberechnungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZinsberechnungsart.Enabled = False
        Me.comiZinsberechnungsart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZinsberechnungsart.Location = New System.Drawing.Point(141, 258)
        Me.comiZinsberechnungsart.Name = "comiZinsberechnungsart"
        Me.comiZinsberechnungsart.Size = New System.Drawing.Size(189, 21)
        Me.comiZinsberechnungsart.TabIndex = 11
        Me.comiZinsberechnungsart.Visible = False
        '
        'lbl_Zinsen
        '
        Me.lbl_Zinsen.AutoSize = True
        Me.lbl_Zinsen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zinsen.Location = New System.Drawing.Point(8, 350)
        Me.lbl_Zinsen.Name = "lbl_Zinsen"
        Me.lbl_Zinsen.Size = New System.Drawing.Size(45, 15)
        Me.lbl_Zinsen.TabIndex = 187
        Me.lbl_Zinsen.Text = "Zinsen"
        Me.ToolTip1.SetToolTip(Me.lbl_Zinsen, "Zins und Tilgung (Annuität pro Intervall)")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(318, 172)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 15)
        Me.Label18.TabIndex = 169
        Me.Label18.Text = "€"
        '
        'lbl_Darlehensende
        '
        Me.lbl_Darlehensende.AutoSize = True
        Me.lbl_Darlehensende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Darlehensende.Location = New System.Drawing.Point(8, 424)
        Me.lbl_Darlehensende.Name = "lbl_Darlehensende"
        Me.lbl_Darlehensende.Size = New System.Drawing.Size(93, 15)
        Me.lbl_Darlehensende.TabIndex = 200
        Me.lbl_Darlehensende.Text = "Darlehensende"
        '
        'Label_3
        '
        Me.Label_3.AutoSize = True
        Me.Label_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3.Location = New System.Drawing.Point(23, 326)
        Me.Label_3.Name = "Label_3"
        Me.Label_3.Size = New System.Drawing.Size(116, 15)
        Me.Label_3.TabIndex = 164
        Me.Label_3.Text = "Anfangstilgung in %"
        '
        'lblwAuszahlung
        '
        Me.lblwAuszahlung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblwAuszahlung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwAuszahlung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwAuszahlung.Location = New System.Drawing.Point(215, 98)
        Me.lblwAuszahlung.Name = "lblwAuszahlung"
        Me.lblwAuszahlung.Size = New System.Drawing.Size(100, 21)
        Me.lblwAuszahlung.TabIndex = 5
        Me.lblwAuszahlung.Text = "0,00"
        Me.lblwAuszahlung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(318, 148)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(14, 15)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "€"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(28, 98)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(109, 21)
        Me.Label29.TabIndex = 185
        Me.Label29.Text = "Darl.Auszahlung"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(10, 257)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 20)
        Me.Label12.TabIndex = 182
        Me.Label12.Text = "Zinsberechnungsart"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 21)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "Darlehensnennbetrag"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(318, FormNr)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(14, 15)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "€"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(197, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 15)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "%"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(10, 285)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(98, 15)
        Me.Label35.TabIndex = 193
        Me.Label35.Text = "(anf.) Effektivzins"
        Me.Label35.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(318, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 15)
        Me.Label21.TabIndex = 197
        Me.Label21.Text = "€"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(247, 285)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(18, 15)
        Me.Label34.TabIndex = 194
        Me.Label34.Text = "%"
        Me.Label34.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.GroupControl1.Controls.Add(Me.Label23)
        Me.GroupControl1.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupControl1.Controls.Add(Me.Label31)
        Me.GroupControl1.Controls.Add(Me.comiAusgKategorie)
        Me.GroupControl1.Controls.Add(Me.Label40)
        Me.GroupControl1.Controls.Add(Me.comiKontoNR)
        Me.GroupControl1.Controls.Add(Me.Label39)
        Me.GroupControl1.Controls.Add(Me.comiZahlungsart)
        Me.GroupControl1.Controls.Add(Me.Label42)
        Me.GroupControl1.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl1.Controls.Add(Me.but_wahlNeu)
        Me.GroupControl1.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl1.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupControl1.Controls.Add(Me.txtdVertragsbeginn)
        Me.GroupControl1.Controls.Add(Me.Label45)
        Me.GroupControl1.Controls.Add(Me.Label43)
        Me.GroupControl1.Controls.Add(Me.Label44)
        Me.GroupControl1.Controls.Add(Me.but_Details)
        Me.GroupControl1.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(286, 449)
        Me.GroupControl1.TabIndex = 678
        Me.GroupControl1.Text = "Allgemeine Daten"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 46)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 15)
        Me.Label23.TabIndex = 207
        Me.Label23.Text = "Bezeichnung"
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(96, 43)
        Me.txt_Bezeichnung.MaxLength = 42
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(175, 21)
        Me.txt_Bezeichnung.TabIndex = 206
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 376)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(116, 21)
        Me.Label31.TabIndex = 205
        Me.Label31.Text = "Ausgabenkategorie"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiAusgKategorie
        '
        Me.comiAusgKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiAusgKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiAusgKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiAusgKategorie.Location = New System.Drawing.Point(11, 400)
        Me.comiAusgKategorie.MaxDropDownItems = 10
        Me.comiAusgKategorie.Name = "comiAusgKategorie"
        Me.comiAusgKategorie.Size = New System.Drawing.Size(260, 23)
        Me.comiAusgKategorie.TabIndex = 8
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(9, 318)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(112, 23)
        Me.Label40.TabIndex = 199
        Me.Label40.Text = "Zahlungsart  Raten"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiKontoNR
        '
        Me.comiKontoNR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiKontoNR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKontoNR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKontoNR.Location = New System.Drawing.Point(124, 347)
        Me.comiKontoNR.Name = "comiKontoNR"
        Me.comiKontoNR.Size = New System.Drawing.Size(147, 23)
        Me.comiKontoNR.TabIndex = 7
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(8, 347)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(80, 20)
        Me.Label39.TabIndex = 200
        Me.Label39.Text = "von Konto Nr."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiZahlungsart
        '
        Me.comiZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiZahlungsart.Location = New System.Drawing.Point(124, 318)
        Me.comiZahlungsart.Name = "comiZahlungsart"
        Me.comiZahlungsart.Size = New System.Drawing.Size(147, 23)
        Me.comiZahlungsart.TabIndex = 6
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 144)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(87, 23)
        Me.Label42.TabIndex = 204
        Me.Label42.Text = "Darl.nehmer"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(96, 94)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(175, 21)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_wahlNeu
        '
        Me.but_wahlNeu.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_wahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_wahlNeu.Image = My.Resources.Resources.openfolderHS
        Me.but_wahlNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_wahlNeu.Location = New System.Drawing.Point(96, 118)
        Me.but_wahlNeu.Name = "but_wahlNeu"
        Me.but_wahlNeu.Size = New System.Drawing.Size(78, 23)
        Me.but_wahlNeu.TabIndex = 2
        Me.but_wahlNeu.Text = "Wahl | Neu"
        Me.but_wahlNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_wahlNeu.UseVisualStyleBackColor = True
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(96, 145)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(175, 23)
        Me.comiVertragseigner.TabIndex = 4
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(96, 70)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(175, 21)
        Me.txt_Vertragsnummer.TabIndex = 0
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.BackColor = System.Drawing.SystemColors.Window
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(96, 174)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 5
        Me.txtdVertragsbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(9, 73)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(81, 15)
        Me.Label45.TabIndex = 201
        Me.Label45.Text = "Darlehens Nr"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(9, 93)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(81, 23)
        Me.Label43.TabIndex = 203
        Me.Label43.Text = "Kreditinstitut"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(8, 173)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(89, 23)
        Me.Label44.TabIndex = 202
        Me.Label44.Text = "Vertragsdatum"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Image = My.Resources.Resources.PropertiesHS
        Me.but_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Details.Location = New System.Drawing.Point(175, 118)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(60, 23)
        Me.but_Details.TabIndex = 3
        Me.but_Details.Text = "Details"
        Me.but_Details.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'LabelFehlerImDarlehen
        '
        Me.LabelFehlerImDarlehen.BackColor = System.Drawing.Color.LightYellow
        Me.LabelFehlerImDarlehen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFehlerImDarlehen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFehlerImDarlehen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelFehlerImDarlehen.Location = New System.Drawing.Point(10, 462)
        Me.LabelFehlerImDarlehen.Name = "LabelFehlerImDarlehen"
        Me.LabelFehlerImDarlehen.Size = New System.Drawing.Size(962, 18)
        Me.LabelFehlerImDarlehen.TabIndex = 211
        Me.LabelFehlerImDarlehen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFehlerImDarlehen.Visible = False
        '
        'TabPage_Aenddaten
        '
        Me.TabPage_Aenddaten.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Aenddaten.Controls.Add(Me.DGV_Aend)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_NeuDisagioGebuehr)
        Me.TabPage_Aenddaten.Controls.Add(Me.Label38)
        Me.TabPage_Aenddaten.Controls.Add(Me.Label37)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_NeuSondertilgung)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_NeuKontostand)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_NeuRate)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_NeuZinssatz)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_NeuAuszahlung)
        Me.TabPage_Aenddaten.Controls.Add(Me.Label36)
        Me.TabPage_Aenddaten.Controls.Add(Me.Label9)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_Loeschen_DAenderg)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_Aendern)
        Me.TabPage_Aenddaten.Controls.Add(Me.but_Neu)
        Me.TabPage_Aenddaten.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Aenddaten.Name = "TabPage_Aenddaten"
        Me.TabPage_Aenddaten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Aenddaten.Size = New System.Drawing.Size(984, 586)
        Me.TabPage_Aenddaten.TabIndex = 1
        Me.TabPage_Aenddaten.Text = "Auszahlungen u. Darlehensänderungen"
        '
        'DGV_Aend
        '
        Me.DGV_Aend.AllowUserToAddRows = False
        Me.DGV_Aend.AllowUserToDeleteRows = False
        Me.DGV_Aend.AllowUserToResizeRows = False
        Me.DGV_Aend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV_Aend.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Aend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Aend.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Aend.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Aend.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Aend.ContextMenuStrip = Me.CMS_DAend
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Aend.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Aend.GridColor = System.Drawing.SystemColors.Control
        Me.DGV_Aend.Location = New System.Drawing.Point(6, 40)
        Me.DGV_Aend.MultiSelect = False
        Me.DGV_Aend.Name = "DGV_Aend"
        Me.DGV_Aend.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Aend.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Aend.RowHeadersVisible = False
        Me.DGV_Aend.RowTemplate.Height = 18
        Me.DGV_Aend.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Aend.ShowCellToolTips = False
        Me.DGV_Aend.Size = New System.Drawing.Size(788, 539)
        Me.DGV_Aend.StandardTab = True
        Me.DGV_Aend.TabIndex = 0
        '
        'CMS_DAend
        '
        Me.CMS_DAend.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuAnlegenTSMI, Me.AendernTSMI, Me.ToolStripSeparator2, Me.LoeschenTSMI})
        Me.CMS_DAend.Name = "CMS_DAend"
        Me.CMS_DAend.ShowImageMargin = False
        Me.CMS_DAend.Size = New System.Drawing.Size(115, 76)
        '
        'NeuAnlegenTSMI
        '
        Me.NeuAnlegenTSMI.Name = "NeuAnlegenTSMI"
        Me.NeuAnlegenTSMI.Size = New System.Drawing.Size(114, 22)
        Me.NeuAnlegenTSMI.Text = "neu anlegen"
        '
        'AendernTSMI
        '
        Me.AendernTSMI.Name = "AendernTSMI"
        Me.AendernTSMI.Size = New System.Drawing.Size(114, 22)
        Me.AendernTSMI.Text = "ändern"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(111, 6)
        '
        'LoeschenTSMI
        '
        Me.LoeschenTSMI.Name = "LoeschenTSMI"
        Me.LoeschenTSMI.Size = New System.Drawing.Size(114, 22)
        Me.LoeschenTSMI.Text = "löschen"
        '
        'but_NeuDisagioGebuehr
        '
        Me.but_NeuDisagioGebuehr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuDisagioGebuehr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuDisagioGebuehr.Location = New System.Drawing.Point(814, 134)
        Me.but_NeuDisagioGebuehr.Name = "but_NeuDisagioGebuehr"
        Me.but_NeuDisagioGebuehr.Size = New System.Drawing.Size(125, 27)
        Me.but_NeuDisagioGebuehr.TabIndex = 3
        Me.but_NeuDisagioGebuehr.Text = "Disagio, Gebühr"
        Me.but_NeuDisagioGebuehr.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(814, 330)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(128, 13)
        Me.Label38.TabIndex = 48
        Me.Label38.Text = "gewählte Zeile"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(814, 85)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(125, 13)
        Me.Label37.TabIndex = 47
        Me.Label37.Text = "Neu"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'but_NeuSondertilgung
        '
        Me.but_NeuSondertilgung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuSondertilgung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuSondertilgung.Location = New System.Drawing.Point(814, 200)
        Me.but_NeuSondertilgung.Name = "but_NeuSondertilgung"
        Me.but_NeuSondertilgung.Size = New System.Drawing.Size(125, 27)
        Me.but_NeuSondertilgung.TabIndex = 5
        Me.but_NeuSondertilgung.Text = "&Sondertilgung"
        Me.but_NeuSondertilgung.UseVisualStyleBackColor = True
        '
        'but_NeuKontostand
        '
        Me.but_NeuKontostand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuKontostand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuKontostand.Location = New System.Drawing.Point(814, 233)
        Me.but_NeuKontostand.Name = "but_NeuKontostand"
        Me.but_NeuKontostand.Size = New System.Drawing.Size(125, 27)
        Me.but_NeuKontostand.TabIndex = 6
        Me.but_NeuKontostand.Text = "&Kontostand"
        Me.but_NeuKontostand.UseVisualStyleBackColor = True
        '
        'but_NeuRate
        '
        Me.but_NeuRate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuRate.Location = New System.Drawing.Point(814, 266)
        Me.but_NeuRate.Name = "but_NeuRate"
        Me.but_NeuRate.Size = New System.Drawing.Size(125, 27)
        Me.but_NeuRate.TabIndex = 7
        Me.but_NeuRate.Text = "&Rate / Annuität"
        Me.but_NeuRate.UseVisualStyleBackColor = True
        '
        'but_NeuZinssatz
        '
        Me.but_NeuZinssatz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuZinssatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuZinssatz.Location = New System.Drawing.Point(814, 167)
        Me.but_NeuZinssatz.Name = "but_NeuZinssatz"
        Me.but_NeuZinssatz.Size = New System.Drawing.Size(125, 27)
        Me.but_NeuZinssatz.TabIndex = 4
        Me.but_NeuZinssatz.Text = "&Zinssatzänderung"
        Me.but_NeuZinssatz.UseVisualStyleBackColor = True
        '
        'but_NeuAuszahlung
        '
        Me.but_NeuAuszahlung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuAuszahlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuAuszahlung.Location = New System.Drawing.Point(814, FormNr)
        Me.but_NeuAuszahlung.Name = "but_NeuAuszahlung"
        Me.but_NeuAuszahlung.Size = New System.Drawing.Size(125, 27)
        Me.but_NeuAuszahlung.TabIndex = 2
        Me.but_NeuAuszahlung.Text = "&Auszahlung"
        Me.but_NeuAuszahlung.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(314, 12)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(325, 15)
        Me.Label36.TabIndex = 41
        Me.Label36.Text = " z.B. Auszahlungen, Zinssatzänderungen, Sondertilgungen"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(10)
        Me.Label9.Size = New System.Drawing.Size(291, 36)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Auszahlungen und Darlehensänderungen"
        '
        'but_Loeschen_DAenderg
        '
        Me.but_Loeschen_DAenderg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen_DAenderg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen_DAenderg.Location = New System.Drawing.Point(814, 379)
        Me.but_Loeschen_DAenderg.Name = "but_Loeschen_DAenderg"
        Me.but_Loeschen_DAenderg.Size = New System.Drawing.Size(128, 27)
        Me.but_Loeschen_DAenderg.TabIndex = 9
        Me.but_Loeschen_DAenderg.Text = "&Löschen"
        Me.but_Loeschen_DAenderg.UseVisualStyleBackColor = True
        '
        'but_Aendern
        '
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Aendern.Location = New System.Drawing.Point(814, 346)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(128, 27)
        Me.but_Aendern.TabIndex = 8
        Me.but_Aendern.Text = "&Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu.Location = New System.Drawing.Point(814, 42)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(125, 27)
        Me.but_Neu.TabIndex = 1
        Me.but_Neu.Text = "&NEU"
        Me.but_Neu.UseVisualStyleBackColor = True
        Me.but_Neu.Visible = False
        '
        'TabPage_Tilgungsplan
        '
        Me.TabPage_Tilgungsplan.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Tilgungsplan.Controls.Add(Me.But_heute)
        Me.TabPage_Tilgungsplan.Controls.Add(Me.DGV_TP)
        Me.TabPage_Tilgungsplan.Controls.Add(Me.Label4)
        Me.TabPage_Tilgungsplan.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Tilgungsplan.Name = "TabPage_Tilgungsplan"
        Me.TabPage_Tilgungsplan.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Tilgungsplan.Size = New System.Drawing.Size(984, 586)
        Me.TabPage_Tilgungsplan.TabIndex = 2
        Me.TabPage_Tilgungsplan.Text = "Tilgungsplan"
        '
        'But_heute
        '
        Me.But_heute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_heute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_heute.Location = New System.Drawing.Point(864, 11)
        Me.But_heute.Name = "But_heute"
        Me.But_heute.Size = New System.Drawing.Size(112, 23)
        Me.But_heute.TabIndex = 43
        Me.But_heute.Text = "heute"
        Me.But_heute.UseVisualStyleBackColor = True
        '
        'DGV_TP
        '
        Me.DGV_TP.AllowUserToAddRows = False
        Me.DGV_TP.AllowUserToDeleteRows = False
        Me.DGV_TP.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(9, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DGV_TP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_TP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV_TP.BackgroundColor = System.Drawing.Color.White
        Me.DGV_TP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_TP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_TP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_TP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(9, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_TP.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_TP.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.DGV_TP.Location = New System.Drawing.Point(6, 40)
        Me.DGV_TP.MultiSelect = False
        Me.DGV_TP.Name = "DGV_TP"
        Me.DGV_TP.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_TP.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_TP.RowHeadersVisible = False
        Me.DGV_TP.RowTemplate.Height = 18
        Me.DGV_TP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_TP.ShowCellToolTips = False
        Me.DGV_TP.Size = New System.Drawing.Size(970, 540)
        Me.DGV_TP.StandardTab = True
        Me.DGV_TP.TabIndex = 42
        Me.DGV_TP.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(10)
        Me.Label4.Size = New System.Drawing.Size(110, 36)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Tilgungsplan"
        '
        'TabPageChartKapital
        '
        Me.TabPageChartKapital.Controls.Add(Me.ChartControlDarlehensstand)
        Me.TabPageChartKapital.Location = New System.Drawing.Point(4, 26)
        Me.TabPageChartKapital.Name = "TabPageChartKapital"
        Me.TabPageChartKapital.Size = New System.Drawing.Size(984, 586)
        Me.TabPageChartKapital.TabIndex = 8
        Me.TabPageChartKapital.Text = "Chart Darlehensstand"
        Me.TabPageChartKapital.UseVisualStyleBackColor = True
        '
        'ChartControlDarlehensstand
        '
        Me.ChartControlDarlehensstand.BorderOptions.Visible = False
        ConstantLine2.AxisValueSerializable = "A"
        ConstantLine2.LegendText = "heute"
        ConstantLine2.Name = "ConstantLine1"
        ConstantLine2.Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Far
        ConstantLine2.Title.Text = "heute"
        XyDiagram.AxisX.ConstantLines.AddRange(New DevExpress.XtraCharts.ConstantLine() {ConstantLine2})
        XyDiagram.AxisX.DateTimeGridAlignment = DevExpress.XtraCharts.DateTimeMeasurementUnit.Year
        XyDiagram.AxisX.GridLines.Visible = True
        XyDiagram.AxisX.Label.Angle = 40
        XyDiagram.AxisX.Label.Antialiasing = True
        XyDiagram.AxisX.MinorCount = 1
        XyDiagram.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram.AxisX.Range.SideMarginsEnabled = True
        XyDiagram.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram.AxisY.MinorCount = 1
        XyDiagram.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram.AxisY.NumericOptions.Precision = 0
        XyDiagram.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram.AxisY.Range.SideMarginsEnabled = True
        XyDiagram.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlDarlehensstand.Diagram = XyDiagram
        Me.ChartControlDarlehensstand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControlDarlehensstand.Legend.Visible = False
        Me.ChartControlDarlehensstand.Location = New System.Drawing.Point(0, 0)
        Me.ChartControlDarlehensstand.Name = "ChartControlDarlehensstand"
        Me.ChartControlDarlehensstand.PaletteName = "Aspect"
        Series4.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedAreaSeriesLabel2.LineVisible = True
        StackedAreaSeriesLabel2.OverlappingOptionsTypeName = "PointOverlappingOptions"
        StackedAreaSeriesLabel2.Visible = False
        Series4.Label = StackedAreaSeriesLabel2
        Series4.Name = "Series 1"
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions2.ValueNumericOptions.Precision = 0
        Series4.PointOptions = PointOptions2
        Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2})
        Series4.View = StackedAreaSeriesView3
        Me.ChartControlDarlehensstand.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series4}
        StackedAreaSeriesLabel1.LineVisible = True
        StackedAreaSeriesLabel1.OverlappingOptionsTypeName = "PointOverlappingOptions"
        Me.ChartControlDarlehensstand.SeriesTemplate.Label = StackedAreaSeriesLabel1
        Me.ChartControlDarlehensstand.SeriesTemplate.View = StackedAreaSeriesView4
        Me.ChartControlDarlehensstand.Size = New System.Drawing.Size(984, 586)
        Me.ChartControlDarlehensstand.TabIndex = 0
        ChartTitle20.Antialiasing = False
        ChartTitle20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle20.Text = "Darlehensstand"
        Me.ChartControlDarlehensstand.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle20})
        '
        'TabPageChartAnnuitaet
        '
        Me.TabPageChartAnnuitaet.Controls.Add(Me.ChartControl_Annuitaet)
        Me.TabPageChartAnnuitaet.Location = New System.Drawing.Point(4, 26)
        Me.TabPageChartAnnuitaet.Name = "TabPageChartAnnuitaet"
        Me.TabPageChartAnnuitaet.Size = New System.Drawing.Size(984, 586)
        Me.TabPageChartAnnuitaet.TabIndex = 9
        Me.TabPageChartAnnuitaet.Text = "Chart Rate/Annuität"
        Me.TabPageChartAnnuitaet.UseVisualStyleBackColor = True
        '
        'ChartControl_Annuitaet
        '
        Me.ChartControl_Annuitaet.BorderOptions.Visible = False
        ConstantLine4.AxisValueSerializable = "A"
        ConstantLine4.LegendText = "heute"
        ConstantLine4.Name = "ConstantLine1"
        ConstantLine4.Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Far
        ConstantLine4.Title.Text = "heute"
        XyDiagram2.AxisX.ConstantLines.AddRange(New DevExpress.XtraCharts.ConstantLine() {ConstantLine4})
        XyDiagram2.AxisX.DateTimeGridAlignment = DevExpress.XtraCharts.DateTimeMeasurementUnit.Year
        XyDiagram2.AxisX.GridLines.Visible = True
        XyDiagram2.AxisX.Label.Angle = 40
        XyDiagram2.AxisX.Label.Antialiasing = True
        XyDiagram2.AxisX.MinorCount = 1
        XyDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.MinorCount = 1
        XyDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram2.AxisY.NumericOptions.Precision = 0
        XyDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControl_Annuitaet.Diagram = XyDiagram2
        Me.ChartControl_Annuitaet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl_Annuitaet.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ChartControl_Annuitaet.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.ChartControl_Annuitaet.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl_Annuitaet.Legend.EquallySpacedItems = False
        Me.ChartControl_Annuitaet.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl_Annuitaet.Name = "ChartControl_Annuitaet"
        Me.ChartControl_Annuitaet.PaletteName = "Annuitaet"
        Me.ChartControl_Annuitaet.PaletteRepository.Add("Annuitaet", New DevExpress.XtraCharts.Palette("Annuitaet", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(54, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(54, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(9, Byte), Integer)))}))
        Series5.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedAreaSeriesLabel3.LineVisible = True
        StackedAreaSeriesLabel3.OverlappingOptionsTypeName = "PointOverlappingOptions"
        StackedAreaSeriesLabel3.Visible = False
        Series5.Label = StackedAreaSeriesLabel3
        Series5.LegendText = "Zins"
        Series5.Name = "series1_zins"
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions1.ValueNumericOptions.Precision = 0
        Series5.PointOptions = PointOptions1
        Series5.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint3, SeriesPoint4})
        Series5.View = StackedAreaSeriesView5
        Series6.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedAreaSeriesLabel4.LineVisible = True
        StackedAreaSeriesLabel4.OverlappingOptionsTypeName = "PointOverlappingOptions"
        StackedAreaSeriesLabel4.Visible = False
        Series6.Label = StackedAreaSeriesLabel4
        Series6.LegendText = "Tilgung"
        Series6.Name = "Series2_kapital"
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions3.ValueNumericOptions.Precision = 0
        Series6.PointOptions = PointOptions3
        Series6.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint5, SeriesPoint6})
        Series6.View = StackedAreaSeriesView6
        Me.ChartControl_Annuitaet.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series5, Series6}
        StackedAreaSeriesLabel5.LineVisible = True
        StackedAreaSeriesLabel5.OverlappingOptionsTypeName = "PointOverlappingOptions"
        Me.ChartControl_Annuitaet.SeriesTemplate.Label = StackedAreaSeriesLabel5
        Me.ChartControl_Annuitaet.SeriesTemplate.View = StackedAreaSeriesView7
        Me.ChartControl_Annuitaet.Size = New System.Drawing.Size(984, 586)
        Me.ChartControl_Annuitaet.TabIndex = 1
        ChartTitle22.Antialiasing = False
        ChartTitle22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle22.Text = "Annuität"
        ChartTitle19.Antialiasing = False
        ChartTitle19.Font = New System.Drawing.Font("Arial", 9.0!)
        ChartTitle19.Text = "Veränderung des Zins- und Tilgungsanteils innerhalb der Rate während der Darlehe" & _
            "nslaufzeit"
        Me.ChartControl_Annuitaet.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle22, ChartTitle19})
        '
        'TabPageKreditsicherheiten
        '
        Me.TabPageKreditsicherheiten.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageKreditsicherheiten.Location = New System.Drawing.Point(4, 26)
        Me.TabPageKreditsicherheiten.Name = "TabPageKreditsicherheiten"
        Me.TabPageKreditsicherheiten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageKreditsicherheiten.Size = New System.Drawing.Size(984, 586)
        Me.TabPageKreditsicherheiten.TabIndex = 7
        Me.TabPageKreditsicherheiten.Text = "Kreditsicherheiten"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.ImageIndex = 1
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(984, 586)
        Me.TabPageDokumente.TabIndex = 5
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(984, 586)
        Me.TabPageInformationen.TabIndex = 6
        Me.TabPageInformationen.Text = "@ Informationen"
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.Yellow
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(861, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(133, 32)
        Me.chk_KontoAufgeloest.TabIndex = 677
        Me.chk_KontoAufgeloest.Text = "Konto aufgelöst"
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'but_ReportTPEntwicklung
        '
        Me.but_ReportTPEntwicklung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_ReportTPEntwicklung.BackColor = System.Drawing.Color.Transparent
        Me.but_ReportTPEntwicklung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ReportTPEntwicklung.FlatAppearance.BorderSize = 0
        Me.but_ReportTPEntwicklung.Location = New System.Drawing.Point(257, 662)
        Me.but_ReportTPEntwicklung.Name = "but_ReportTPEntwicklung"
        Me.but_ReportTPEntwicklung.Size = New System.Drawing.Size(94, 25)
        Me.but_ReportTPEntwicklung.TabIndex = 46
        Me.but_ReportTPEntwicklung.Text = "RepotEntw. TP"
        Me.but_ReportTPEntwicklung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ReportTPEntwicklung.UseVisualStyleBackColor = False
        '
        'but_ExcelExport_TP
        '
        Me.but_ExcelExport_TP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport_TP.BackColor = System.Drawing.Color.Transparent
        Me.but_ExcelExport_TP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport_TP.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport_TP.FlatAppearance.BorderSize = 0
        Me.but_ExcelExport_TP.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport_TP.Location = New System.Drawing.Point(519, 662)
        Me.but_ExcelExport_TP.Name = "but_ExcelExport_TP"
        Me.but_ExcelExport_TP.Size = New System.Drawing.Size(49, 25)
        Me.but_ExcelExport_TP.TabIndex = 45
        Me.but_ExcelExport_TP.UseVisualStyleBackColor = False
        Me.but_ExcelExport_TP.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ContextMenuStrip_Dok
        '
        Me.ContextMenuStrip_Dok.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DokAnzeigenToolStripMenuItem, Me.ToolStripSeparator1, Me.DokAendernToolStripMenuItem, Me.DokNeuToolStripMenuItem, Me.DokLoeschenToolStripMenuItem})
        Me.ContextMenuStrip_Dok.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_Dok.ShowImageMargin = False
        Me.ContextMenuStrip_Dok.Size = New System.Drawing.Size(187, 98)
        '
        'DokAnzeigenToolStripMenuItem
        '
        Me.DokAnzeigenToolStripMenuItem.Image = CType(resources.GetObject("DokAnzeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DokAnzeigenToolStripMenuItem.Name = "DokAnzeigenToolStripMenuItem"
        Me.DokAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DokAnzeigenToolStripMenuItem.Text = "Dokument anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        'DokAendernToolStripMenuItem
        '
        Me.DokAendernToolStripMenuItem.Image = CType(resources.GetObject("DokAendernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DokAendernToolStripMenuItem.Name = "DokAendernToolStripMenuItem"
        Me.DokAendernToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DokAendernToolStripMenuItem.Text = "Verknüpfung ändern"
        '
        'DokNeuToolStripMenuItem
        '
        Me.DokNeuToolStripMenuItem.Image = CType(resources.GetObject("DokNeuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DokNeuToolStripMenuItem.Name = "DokNeuToolStripMenuItem"
        Me.DokNeuToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DokNeuToolStripMenuItem.Text = "Verknüpfung neu anlegen"
        '
        'DokLoeschenToolStripMenuItem
        '
        Me.DokLoeschenToolStripMenuItem.Image = CType(resources.GetObject("DokLoeschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DokLoeschenToolStripMenuItem.Name = "DokLoeschenToolStripMenuItem"
        Me.DokLoeschenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DokLoeschenToolStripMenuItem.Text = "Verknüpfung löschen"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(892, 662)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(90, 25)
        Me.but_Abbrechen.TabIndex = 3
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(660, 663)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(130, 23)
        Me.lbl_LoeschFrage.TabIndex = 63
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(70, 662)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 25)
        Me.but_loeschen.TabIndex = 7
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(994, 32)
        Me.Lbl_Uebs.TabIndex = 0
        Me.Lbl_Uebs.Text = " Immobiliendarlehen"
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_TEST_Tilgungsplan
        '
        Me.but_TEST_Tilgungsplan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_TEST_Tilgungsplan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_TEST_Tilgungsplan.Location = New System.Drawing.Point(357, 663)
        Me.but_TEST_Tilgungsplan.Name = "but_TEST_Tilgungsplan"
        Me.but_TEST_Tilgungsplan.Size = New System.Drawing.Size(FormNr, 23)
        Me.but_TEST_Tilgungsplan.TabIndex = 12
        Me.but_TEST_Tilgungsplan.Text = "TEST TilgPlan"
        Me.but_TEST_Tilgungsplan.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Image = My.Resources.Resources.tick
        Me.but_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_OK.Location = New System.Drawing.Point(796, 662)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(90, 25)
        Me.but_OK.TabIndex = 2
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Speichern
        '
        Me.but_Speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Speichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Speichern.Image = My.Resources.Resources.saveHS
        Me.but_Speichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Speichern.Location = New System.Drawing.Point(577, 662)
        Me.but_Speichern.Name = "but_Speichern"
        Me.but_Speichern.Size = New System.Drawing.Size(80, 25)
        Me.but_Speichern.TabIndex = 5
        Me.but_Speichern.Text = "Speichern"
        Me.but_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Speichern.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(5, 662)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 25)
        Me.but_Hilfe.TabIndex = 218
        Me.but_Hilfe.Text = "Hilfe "
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.Maroon
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(151, 662)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 25)
        Me.but_KontoAufloesen.TabIndex = 634
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Vertrag auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'but_Report
        '
        Me.but_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Report.BackColor = System.Drawing.Color.Transparent
        Me.but_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report.FlatAppearance.BorderSize = 0
        Me.but_Report.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report.Location = New System.Drawing.Point(464, 662)
        Me.but_Report.Name = "but_Report"
        Me.but_Report.Size = New System.Drawing.Size(49, 25)
        Me.but_Report.TabIndex = 635
        Me.but_Report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Report.UseVisualStyleBackColor = False
        Me.but_Report.Visible = False
        '
        'Form_ImmoAnnuDarlehen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(994, 692)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_Report)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_ExcelExport_TP)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_ReportTPEntwicklung)
        Me.Controls.Add(Me.but_TEST_Tilgungsplan)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.but_Speichern)
        Me.Controls.Add(Me.Lbl_Uebs)
        Me.HelpProvider1.SetHelpKeyword(Me, "hd.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(2000, 1600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1010, 560)
        Me.Name = "Form_ImmoAnnuDarlehen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Immobiliendarlehen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl_Aktuell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Aktuell.ResumeLayout(False)
        Me.GroupControl_Aktuell.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.TabPage_Aenddaten.ResumeLayout(False)
        Me.TabPage_Aenddaten.PerformLayout()
        CType(Me.DGV_Aend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_DAend.ResumeLayout(False)
        Me.TabPage_Tilgungsplan.ResumeLayout(False)
        Me.TabPage_Tilgungsplan.PerformLayout()
        CType(Me.DGV_TP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageChartKapital.ResumeLayout(False)
        CType(XyDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlDarlehensstand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageChartAnnuitaet.ResumeLayout(False)
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl_Annuitaet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Dok.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
