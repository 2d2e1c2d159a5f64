Partial Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Wertpapierdaten))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.GroupControlInfoSeite = New DevExpress.XtraEditors.GroupControl
        Me.but_HilfeInfoSeite = New System.Windows.Forms.Button
        Me.Txt_UrlWPInfo = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.but_wwwSeitenaufrufInfo = New System.Windows.Forms.Button
        Me.but_ZwiAbl_WPInfo = New System.Windows.Forms.Button
        Me.but_VorlageInfoWaehlen = New System.Windows.Forms.Button
        Me.but_VorlageInfoAnlegen = New System.Windows.Forms.Button
        Me.GroupControlTextVorKurs = New DevExpress.XtraEditors.GroupControl
        Me.but_HilfeTextVorKurs = New System.Windows.Forms.Button
        Me.LabelKursAktWHinweis = New System.Windows.Forms.Label
        Me.but_wwwSeitenaufruf = New System.Windows.Forms.Button
        Me.but_TestAbfrage1 = New System.Windows.Forms.Button
        Me.but_wwwWokalMuster = New System.Windows.Forms.Button
        Me.Txt_UrlKursAkt = New System.Windows.Forms.TextBox
        Me.rad_DezPunkt = New System.Windows.Forms.RadioButton
        Me.rad_DezKomma = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.but_ZwiAbl_textvorkurs = New System.Windows.Forms.Button
        Me.txt_TextVorKurs = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.but_VorlageWaehlen2 = New System.Windows.Forms.Button
        Me.but_VorlageAnlegen2 = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.chk_KursAktualisierung = New System.Windows.Forms.CheckBox
        Me.GroupControlSonstiges = New DevExpress.XtraEditors.GroupControl
        Me.but_Risiko_aendern = New System.Windows.Forms.Button
        Me.but_Assets = New System.Windows.Forms.Button
        Me.labelAssetklassen = New System.Windows.Forms.Label
        Me.comzBoerse = New System.Windows.Forms.ComboBox
        Me.lbl_BoersenKZ2 = New System.Windows.Forms.Label
        Me.ComzBranche = New System.Windows.Forms.ComboBox
        Me.but_BrancheEinstellungen = New System.Windows.Forms.Button
        Me.but_BoerseEinstellungen = New System.Windows.Forms.Button
        Me.lbl_BoersenKZ1 = New System.Windows.Forms.Label
        Me.lbl_VorgabeLand = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.comzLand = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.comiSicherheit = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.GroupZinsenAnleihe = New DevExpress.XtraEditors.GroupControl
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtpQSteuerPZINS = New System.Windows.Forms.TextBox
        Me.LblpRendite = New System.Windows.Forms.Label
        Me.But_InfoVerlZinskupon = New System.Windows.Forms.Button
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label1Zinstermin = New System.Windows.Forms.Label
        Me.txtdErsterZinstermin = New System.Windows.Forms.TextBox
        Me.txtpZinssatz1 = New System.Windows.Forms.TextBox
        Me.lbl_ZinslaufAb = New System.Windows.Forms.Label
        Me.txtdZinslaufAb = New System.Windows.Forms.TextBox
        Me.chk_verlZiSchein = New System.Windows.Forms.CheckBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.GroupErtragFonds = New DevExpress.XtraEditors.GroupControl
        Me.LabelControlDividende = New DevExpress.XtraEditors.LabelControl
        Me.PanelStPflAnteil = New System.Windows.Forms.Panel
        Me.txtwSteuerpflAnteil = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.LblwSteuerpflAnteilEUR = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.LblwSteuerpflAnteilEURGesamt = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.LabelW5 = New System.Windows.Forms.Label
        Me.Rad_ausschuettend = New System.Windows.Forms.RadioButton
        Me.lblwErtragEuroGesamt = New System.Windows.Forms.Label
        Me.txtwDividende = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.txttErtragsdatum = New System.Windows.Forms.TextBox
        Me.TxtpQSteuerP = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Rad_thesaurierend = New System.Windows.Forms.RadioButton
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.lblwErtragEuro = New System.Windows.Forms.Label
        Me.LabelW3 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.GroupControlWertpapier = New DevExpress.XtraEditors.GroupControl
        Me.LabelLaufzeitende2 = New System.Windows.Forms.Label
        Me.LabelLaufzeitende = New System.Windows.Forms.Label
        Me.txtdEnddatum = New System.Windows.Forms.TextBox
        Me.lbl_ISIN = New System.Windows.Forms.Label
        Me.txtswpkz3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtswpkz2 = New System.Windows.Forms.TextBox
        Me.but_WPBezeichnung_aendern = New System.Windows.Forms.Button
        Me.but_ISIN_aendern = New System.Windows.Forms.Button
        Me.comzWaehrung = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtswpkz1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.comiWPArt = New System.Windows.Forms.ComboBox
        Me.txt_KennNr = New System.Windows.Forms.TextBox
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_WPBez = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelKursAkt = New System.Windows.Forms.Label
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.GroupControlInfoSeite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlInfoSeite.SuspendLayout()
        CType(Me.GroupControlTextVorKurs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlTextVorKurs.SuspendLayout()
        CType(Me.GroupControlSonstiges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlSonstiges.SuspendLayout()
        CType(Me.GroupZinsenAnleihe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupZinsenAnleihe.SuspendLayout()
        CType(Me.GroupErtragFonds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupErtragFonds.SuspendLayout()
        Me.PanelStPflAnteil.SuspendLayout()
        CType(Me.GroupControlWertpapier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlWertpapier.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControlInfoSeite
        '
        Me.GroupControlInfoSeite.Controls.Add(Me.but_HilfeInfoSeite)
        Me.GroupControlInfoSeite.Controls.Add(Me.Txt_UrlWPInfo)
        Me.GroupControlInfoSeite.Controls.Add(Me.Label21)
        Me.GroupControlInfoSeite.Controls.Add(Me.but_wwwSeitenaufrufInfo)
        Me.GroupControlInfoSeite.Controls.Add(Me.but_ZwiAbl_WPInfo)
        Me.GroupControlInfoSeite.Controls.Add(Me.but_VorlageInfoWaehlen)
        Me.GroupControlInfoSeite.Controls.Add(Me.but_VorlageInfoAnlegen)
        Me.GroupControlInfoSeite.Location = New System.Drawing.Point(10, 335)
        Me.GroupControlInfoSeite.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlInfoSeite.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlInfoSeite.Name = "GroupControlInfoSeite"
        Me.GroupControlInfoSeite.Size = New System.Drawing.Size(985, 90)
        Me.GroupControlInfoSeite.TabIndex = 457
        Me.GroupControlInfoSeite.Text = " Info-Seite im Internet"
        '
        'but_HilfeInfoSeite
        '
        Me.but_HilfeInfoSeite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_HilfeInfoSeite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_HilfeInfoSeite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_HilfeInfoSeite.Image = My.Resources.Resources.Help
        Me.but_HilfeInfoSeite.Location = New System.Drawing.Point(605, 65)
        Me.but_HilfeInfoSeite.Name = "but_HilfeInfoSeite"
        Me.but_HilfeInfoSeite.Size = New System.Drawing.Size(40, 22)
        Me.but_HilfeInfoSeite.TabIndex = 404
        Me.but_HilfeInfoSeite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_HilfeInfoSeite.UseVisualStyleBackColor = True
        '
        'Txt_UrlWPInfo
        '
        Me.Txt_UrlWPInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_UrlWPInfo.Location = New System.Drawing.Point(12, 42)
        Me.Txt_UrlWPInfo.MaxLength = 255
        Me.Txt_UrlWPInfo.Name = "Txt_UrlWPInfo"
        Me.Txt_UrlWPInfo.Size = New System.Drawing.Size(684, 20)
        Me.Txt_UrlWPInfo.TabIndex = 378
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(9, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(248, 20)
        Me.Label21.TabIndex = 393
        Me.Label21.Text = "Adresse/URL der Internetseite"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_wwwSeitenaufrufInfo
        '
        Me.but_wwwSeitenaufrufInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wwwSeitenaufrufInfo.FlatAppearance.BorderSize = 0
        Me.but_wwwSeitenaufrufInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_wwwSeitenaufrufInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_wwwSeitenaufrufInfo.Location = New System.Drawing.Point(470, 65)
        Me.but_wwwSeitenaufrufInfo.Name = "but_wwwSeitenaufrufInfo"
        Me.but_wwwSeitenaufrufInfo.Size = New System.Drawing.Size(79, 22)
        Me.but_wwwSeitenaufrufInfo.TabIndex = 392
        Me.but_wwwSeitenaufrufInfo.Text = "URL aufrufen"
        Me.but_wwwSeitenaufrufInfo.UseVisualStyleBackColor = True
        '
        'but_ZwiAbl_WPInfo
        '
        Me.but_ZwiAbl_WPInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ZwiAbl_WPInfo.FlatAppearance.BorderSize = 0
        Me.but_ZwiAbl_WPInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_ZwiAbl_WPInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_ZwiAbl_WPInfo.Image = CType(resources.GetObject("but_ZwiAbl_WPInfo.Image"), System.Drawing.Image)
        Me.but_ZwiAbl_WPInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ZwiAbl_WPInfo.Location = New System.Drawing.Point(702, 42)
        Me.but_ZwiAbl_WPInfo.Name = "but_ZwiAbl_WPInfo"
        Me.but_ZwiAbl_WPInfo.Size = New System.Drawing.Size(21, 21)
        Me.but_ZwiAbl_WPInfo.TabIndex = 381
        Me.but_ZwiAbl_WPInfo.TabStop = False
        Me.but_ZwiAbl_WPInfo.UseVisualStyleBackColor = True
        '
        'but_VorlageInfoWaehlen
        '
        Me.but_VorlageInfoWaehlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VorlageInfoWaehlen.Image = My.Resources.Resources.openfolderHS
        Me.but_VorlageInfoWaehlen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VorlageInfoWaehlen.Location = New System.Drawing.Point(763, 23)
        Me.but_VorlageInfoWaehlen.Name = "but_VorlageInfoWaehlen"
        Me.but_VorlageInfoWaehlen.Size = New System.Drawing.Size(126, 30)
        Me.but_VorlageInfoWaehlen.TabIndex = 377
        Me.but_VorlageInfoWaehlen.Text = "Vorlage wählen    "
        Me.but_VorlageInfoWaehlen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_VorlageInfoWaehlen.UseVisualStyleBackColor = True
        '
        'but_VorlageInfoAnlegen
        '
        Me.but_VorlageInfoAnlegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VorlageInfoAnlegen.Image = My.Resources.Resources.DocumentHS
        Me.but_VorlageInfoAnlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VorlageInfoAnlegen.Location = New System.Drawing.Point(763, 55)
        Me.but_VorlageInfoAnlegen.Name = "but_VorlageInfoAnlegen"
        Me.but_VorlageInfoAnlegen.Size = New System.Drawing.Size(126, 30)
        Me.but_VorlageInfoAnlegen.TabIndex = 377
        Me.but_VorlageInfoAnlegen.Text = "Vorlage anlegen   "
        Me.but_VorlageInfoAnlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_VorlageInfoAnlegen.UseVisualStyleBackColor = True
        '
        'GroupControlTextVorKurs
        '
        Me.GroupControlTextVorKurs.Controls.Add(Me.but_HilfeTextVorKurs)
        Me.GroupControlTextVorKurs.Controls.Add(Me.LabelKursAktWHinweis)
        Me.GroupControlTextVorKurs.Controls.Add(Me.but_wwwSeitenaufruf)
        Me.GroupControlTextVorKurs.Controls.Add(Me.but_TestAbfrage1)
        Me.GroupControlTextVorKurs.Controls.Add(Me.but_wwwWokalMuster)
        Me.GroupControlTextVorKurs.Controls.Add(Me.Txt_UrlKursAkt)
        Me.GroupControlTextVorKurs.Controls.Add(Me.rad_DezPunkt)
        Me.GroupControlTextVorKurs.Controls.Add(Me.rad_DezKomma)
        Me.GroupControlTextVorKurs.Controls.Add(Me.Label12)
        Me.GroupControlTextVorKurs.Controls.Add(Me.but_ZwiAbl_textvorkurs)
        Me.GroupControlTextVorKurs.Controls.Add(Me.txt_TextVorKurs)
        Me.GroupControlTextVorKurs.Controls.Add(Me.Label18)
        Me.GroupControlTextVorKurs.Controls.Add(Me.but_VorlageWaehlen2)
        Me.GroupControlTextVorKurs.Controls.Add(Me.but_VorlageAnlegen2)
        Me.GroupControlTextVorKurs.Controls.Add(Me.Label31)
        Me.GroupControlTextVorKurs.Controls.Add(Me.Label9)
        Me.GroupControlTextVorKurs.Enabled = False
        Me.GroupControlTextVorKurs.Location = New System.Drawing.Point(10, 215)
        Me.GroupControlTextVorKurs.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlTextVorKurs.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlTextVorKurs.Name = "GroupControlTextVorKurs"
        Me.GroupControlTextVorKurs.Size = New System.Drawing.Size(985, 114)
        Me.GroupControlTextVorKurs.TabIndex = 456
        Me.GroupControlTextVorKurs.Text = "       Automatische Kursaktualisierung"
        '
        'but_HilfeTextVorKurs
        '
        Me.but_HilfeTextVorKurs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_HilfeTextVorKurs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_HilfeTextVorKurs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_HilfeTextVorKurs.Image = My.Resources.Resources.Help
        Me.but_HilfeTextVorKurs.Location = New System.Drawing.Point(605, 82)
        Me.but_HilfeTextVorKurs.Name = "but_HilfeTextVorKurs"
        Me.but_HilfeTextVorKurs.Size = New System.Drawing.Size(40, 22)
        Me.but_HilfeTextVorKurs.TabIndex = 403
        Me.but_HilfeTextVorKurs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_HilfeTextVorKurs.UseVisualStyleBackColor = True
        '
        'LabelKursAktWHinweis
        '
        Me.LabelKursAktWHinweis.BackColor = System.Drawing.Color.Transparent
        Me.LabelKursAktWHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelKursAktWHinweis.ForeColor = System.Drawing.Color.Red
        Me.LabelKursAktWHinweis.Location = New System.Drawing.Point(386, 20)
        Me.LabelKursAktWHinweis.Name = "LabelKursAktWHinweis"
        Me.LabelKursAktWHinweis.Size = New System.Drawing.Size(205, 20)
        Me.LabelKursAktWHinweis.TabIndex = 402
        Me.LabelKursAktWHinweis.Text = "Abfrage muss Kurs in WHR zurückgeben!"
        Me.LabelKursAktWHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelKursAktWHinweis.Visible = False
        '
        'but_wwwSeitenaufruf
        '
        Me.but_wwwSeitenaufruf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wwwSeitenaufruf.FlatAppearance.BorderSize = 0
        Me.but_wwwSeitenaufruf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_wwwSeitenaufruf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_wwwSeitenaufruf.Location = New System.Drawing.Point(470, 82)
        Me.but_wwwSeitenaufruf.Name = "but_wwwSeitenaufruf"
        Me.but_wwwSeitenaufruf.Size = New System.Drawing.Size(79, 22)
        Me.but_wwwSeitenaufruf.TabIndex = 392
        Me.but_wwwSeitenaufruf.Text = "URL aufrufen"
        Me.but_wwwSeitenaufruf.UseVisualStyleBackColor = True
        '
        'but_TestAbfrage1
        '
        Me.but_TestAbfrage1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_TestAbfrage1.FlatAppearance.BorderSize = 0
        Me.but_TestAbfrage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_TestAbfrage1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_TestAbfrage1.Location = New System.Drawing.Point(367, 82)
        Me.but_TestAbfrage1.Name = "but_TestAbfrage1"
        Me.but_TestAbfrage1.Size = New System.Drawing.Size(100, 22)
        Me.but_TestAbfrage1.TabIndex = 391
        Me.but_TestAbfrage1.Text = "Test-Kursabfrage"
        Me.but_TestAbfrage1.UseVisualStyleBackColor = True
        '
        'but_wwwWokalMuster
        '
        Me.but_wwwWokalMuster.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wwwWokalMuster.FlatAppearance.BorderSize = 0
        Me.but_wwwWokalMuster.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_wwwWokalMuster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_wwwWokalMuster.Location = New System.Drawing.Point(552, 82)
        Me.but_wwwWokalMuster.Name = "but_wwwWokalMuster"
        Me.but_wwwWokalMuster.Size = New System.Drawing.Size(52, 22)
        Me.but_wwwWokalMuster.TabIndex = 392
        Me.but_wwwWokalMuster.Text = "Muster"
        Me.but_wwwWokalMuster.UseVisualStyleBackColor = True
        '
        'Txt_UrlKursAkt
        '
        Me.Txt_UrlKursAkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_UrlKursAkt.Location = New System.Drawing.Point(12, 41)
        Me.Txt_UrlKursAkt.MaxLength = 510
        Me.Txt_UrlKursAkt.Name = "Txt_UrlKursAkt"
        Me.Txt_UrlKursAkt.Size = New System.Drawing.Size(684, 20)
        Me.Txt_UrlKursAkt.TabIndex = 378
        '
        'rad_DezPunkt
        '
        Me.rad_DezPunkt.AutoSize = True
        Me.rad_DezPunkt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_DezPunkt.Location = New System.Drawing.Point(279, 87)
        Me.rad_DezPunkt.Name = "rad_DezPunkt"
        Me.rad_DezPunkt.Size = New System.Drawing.Size(53, 17)
        Me.rad_DezPunkt.TabIndex = 389
        Me.rad_DezPunkt.Text = "Punkt"
        Me.rad_DezPunkt.UseVisualStyleBackColor = True
        '
        'rad_DezKomma
        '
        Me.rad_DezKomma.AutoSize = True
        Me.rad_DezKomma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_DezKomma.Location = New System.Drawing.Point(210, 87)
        Me.rad_DezKomma.Name = "rad_DezKomma"
        Me.rad_DezKomma.Size = New System.Drawing.Size(60, 17)
        Me.rad_DezKomma.TabIndex = 389
        Me.rad_DezKomma.Text = "Komma"
        Me.rad_DezKomma.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(207, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 19)
        Me.Label12.TabIndex = 388
        Me.Label12.Text = "Dezimalzeichen Kurs"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_ZwiAbl_textvorkurs
        '
        Me.but_ZwiAbl_textvorkurs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ZwiAbl_textvorkurs.FlatAppearance.BorderSize = 0
        Me.but_ZwiAbl_textvorkurs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_ZwiAbl_textvorkurs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_ZwiAbl_textvorkurs.Image = CType(resources.GetObject("but_ZwiAbl_textvorkurs.Image"), System.Drawing.Image)
        Me.but_ZwiAbl_textvorkurs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ZwiAbl_textvorkurs.Location = New System.Drawing.Point(702, 40)
        Me.but_ZwiAbl_textvorkurs.Name = "but_ZwiAbl_textvorkurs"
        Me.but_ZwiAbl_textvorkurs.Size = New System.Drawing.Size(21, 21)
        Me.but_ZwiAbl_textvorkurs.TabIndex = 381
        Me.but_ZwiAbl_textvorkurs.TabStop = False
        Me.but_ZwiAbl_textvorkurs.UseVisualStyleBackColor = True
        '
        'txt_TextVorKurs
        '
        Me.txt_TextVorKurs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TextVorKurs.Location = New System.Drawing.Point(12, 85)
        Me.txt_TextVorKurs.Name = "txt_TextVorKurs"
        Me.txt_TextVorKurs.Size = New System.Drawing.Size(157, 21)
        Me.txt_TextVorKurs.TabIndex = 380
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 67)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(157, 19)
        Me.Label18.TabIndex = 379
        Me.Label18.Text = "Text vor dem Kurs"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_VorlageWaehlen2
        '
        Me.but_VorlageWaehlen2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VorlageWaehlen2.Image = My.Resources.Resources.openfolderHS
        Me.but_VorlageWaehlen2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VorlageWaehlen2.Location = New System.Drawing.Point(763, 23)
        Me.but_VorlageWaehlen2.Name = "but_VorlageWaehlen2"
        Me.but_VorlageWaehlen2.Size = New System.Drawing.Size(126, 30)
        Me.but_VorlageWaehlen2.TabIndex = 377
        Me.but_VorlageWaehlen2.Text = "Vorlage wählen    "
        Me.but_VorlageWaehlen2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_VorlageWaehlen2.UseVisualStyleBackColor = True
        '
        'but_VorlageAnlegen2
        '
        Me.but_VorlageAnlegen2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VorlageAnlegen2.Image = My.Resources.Resources.DocumentHS
        Me.but_VorlageAnlegen2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VorlageAnlegen2.Location = New System.Drawing.Point(763, 56)
        Me.but_VorlageAnlegen2.Name = "but_VorlageAnlegen2"
        Me.but_VorlageAnlegen2.Size = New System.Drawing.Size(126, 30)
        Me.but_VorlageAnlegen2.TabIndex = 377
        Me.but_VorlageAnlegen2.Text = "Vorlage anlegen   "
        Me.but_VorlageAnlegen2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_VorlageAnlegen2.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(366, 20)
        Me.Label31.TabIndex = 375
        Me.Label31.Text = "Adresse/URL der Internetseite (in der der Kurs angezeigt wird)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(370, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 19)
        Me.Label9.TabIndex = 402
        Me.Label9.Text = "bitte testen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_KursAktualisierung
        '
        Me.chk_KursAktualisierung.AutoSize = True
        Me.chk_KursAktualisierung.BackColor = System.Drawing.Color.Transparent
        Me.chk_KursAktualisierung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KursAktualisierung.Location = New System.Drawing.Point(14, 218)
        Me.chk_KursAktualisierung.Name = "chk_KursAktualisierung"
        Me.chk_KursAktualisierung.Size = New System.Drawing.Size(15, 14)
        Me.chk_KursAktualisierung.TabIndex = 404
        Me.chk_KursAktualisierung.UseVisualStyleBackColor = False
        '
        'GroupControlSonstiges
        '
        Me.GroupControlSonstiges.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControlSonstiges.Appearance.Options.UseBackColor = True
        Me.GroupControlSonstiges.Controls.Add(Me.but_Risiko_aendern)
        Me.GroupControlSonstiges.Controls.Add(Me.but_Assets)
        Me.GroupControlSonstiges.Controls.Add(Me.labelAssetklassen)
        Me.GroupControlSonstiges.Controls.Add(Me.comzBoerse)
        Me.GroupControlSonstiges.Controls.Add(Me.lbl_BoersenKZ2)
        Me.GroupControlSonstiges.Controls.Add(Me.ComzBranche)
        Me.GroupControlSonstiges.Controls.Add(Me.but_BrancheEinstellungen)
        Me.GroupControlSonstiges.Controls.Add(Me.but_BoerseEinstellungen)
        Me.GroupControlSonstiges.Controls.Add(Me.lbl_BoersenKZ1)
        Me.GroupControlSonstiges.Controls.Add(Me.lbl_VorgabeLand)
        Me.GroupControlSonstiges.Controls.Add(Me.Label38)
        Me.GroupControlSonstiges.Controls.Add(Me.comzLand)
        Me.GroupControlSonstiges.Controls.Add(Me.Label39)
        Me.GroupControlSonstiges.Controls.Add(Me.Label41)
        Me.GroupControlSonstiges.Controls.Add(Me.comiSicherheit)
        Me.GroupControlSonstiges.Controls.Add(Me.Label44)
        Me.GroupControlSonstiges.Location = New System.Drawing.Point(376, 10)
        Me.GroupControlSonstiges.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlSonstiges.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlSonstiges.Name = "GroupControlSonstiges"
        Me.GroupControlSonstiges.Size = New System.Drawing.Size(253, 194)
        Me.GroupControlSonstiges.TabIndex = 453
        Me.GroupControlSonstiges.Text = " Sonstiges"
        '
        'but_Risiko_aendern
        '
        Me.but_Risiko_aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Risiko_aendern.FlatAppearance.BorderSize = 0
        Me.but_Risiko_aendern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_Risiko_aendern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Risiko_aendern.Image = My.Resources.Resources.page_white_edit
        Me.but_Risiko_aendern.Location = New System.Drawing.Point(227, 27)
        Me.but_Risiko_aendern.Name = "but_Risiko_aendern"
        Me.but_Risiko_aendern.Size = New System.Drawing.Size(21, 21)
        Me.but_Risiko_aendern.TabIndex = 787
        Me.but_Risiko_aendern.TabStop = False
        Me.but_Risiko_aendern.UseVisualStyleBackColor = True
        Me.but_Risiko_aendern.Visible = False
        '
        'but_Assets
        '
        Me.but_Assets.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Assets.Image = My.Resources.Resources.tick
        Me.but_Assets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Assets.Location = New System.Drawing.Point(60, 132)
        Me.but_Assets.Name = "but_Assets"
        Me.but_Assets.Size = New System.Drawing.Size(166, 23)
        Me.but_Assets.TabIndex = 786
        Me.but_Assets.Text = "Assetklassenzuordnung"
        Me.but_Assets.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Assets.UseVisualStyleBackColor = True
        Me.but_Assets.Visible = False
        '
        'labelAssetklassen
        '
        Me.labelAssetklassen.AutoSize = True
        Me.labelAssetklassen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAssetklassen.Location = New System.Drawing.Point(7, 136)
        Me.labelAssetklassen.Name = "labelAssetklassen"
        Me.labelAssetklassen.Size = New System.Drawing.Size(50, 15)
        Me.labelAssetklassen.TabIndex = 785
        Me.labelAssetklassen.Text = "Assetkl."
        Me.labelAssetklassen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAssetklassen.Visible = False
        '
        'comzBoerse
        '
        Me.comzBoerse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comzBoerse.DropDownWidth = 156
        Me.comzBoerse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comzBoerse.FormattingEnabled = True
        Me.comzBoerse.Location = New System.Drawing.Point(61, 106)
        Me.comzBoerse.MaxDropDownItems = 10
        Me.comzBoerse.Name = "comzBoerse"
        Me.comzBoerse.Size = New System.Drawing.Size(164, 23)
        Me.comzBoerse.TabIndex = 3
        Me.comzBoerse.Visible = False
        '
        'lbl_BoersenKZ2
        '
        Me.lbl_BoersenKZ2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_BoersenKZ2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BoersenKZ2.Location = New System.Drawing.Point(102, 163)
        Me.lbl_BoersenKZ2.Name = "lbl_BoersenKZ2"
        Me.lbl_BoersenKZ2.Size = New System.Drawing.Size(40, 23)
        Me.lbl_BoersenKZ2.TabIndex = 382
        Me.lbl_BoersenKZ2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_BoersenKZ2.Visible = False
        '
        'ComzBranche
        '
        Me.ComzBranche.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComzBranche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComzBranche.FormattingEnabled = True
        Me.ComzBranche.Location = New System.Drawing.Point(61, 80)
        Me.ComzBranche.MaxDropDownItems = 10
        Me.ComzBranche.Name = "ComzBranche"
        Me.ComzBranche.Size = New System.Drawing.Size(164, 23)
        Me.ComzBranche.TabIndex = 2
        '
        'but_BrancheEinstellungen
        '
        Me.but_BrancheEinstellungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_BrancheEinstellungen.FlatAppearance.BorderSize = 0
        Me.but_BrancheEinstellungen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_BrancheEinstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_BrancheEinstellungen.Image = My.Resources.Resources.cog
        Me.but_BrancheEinstellungen.Location = New System.Drawing.Point(228, 81)
        Me.but_BrancheEinstellungen.Name = "but_BrancheEinstellungen"
        Me.but_BrancheEinstellungen.Size = New System.Drawing.Size(21, 21)
        Me.but_BrancheEinstellungen.TabIndex = 392
        Me.but_BrancheEinstellungen.TabStop = False
        Me.but_BrancheEinstellungen.UseVisualStyleBackColor = True
        '
        'but_BoerseEinstellungen
        '
        Me.but_BoerseEinstellungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_BoerseEinstellungen.FlatAppearance.BorderSize = 0
        Me.but_BoerseEinstellungen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_BoerseEinstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_BoerseEinstellungen.Image = My.Resources.Resources.cog
        Me.but_BoerseEinstellungen.Location = New System.Drawing.Point(228, 106)
        Me.but_BoerseEinstellungen.Name = "but_BoerseEinstellungen"
        Me.but_BoerseEinstellungen.Size = New System.Drawing.Size(21, 21)
        Me.but_BoerseEinstellungen.TabIndex = 392
        Me.but_BoerseEinstellungen.TabStop = False
        Me.but_BoerseEinstellungen.UseVisualStyleBackColor = True
        Me.but_BoerseEinstellungen.Visible = False
        '
        'lbl_BoersenKZ1
        '
        Me.lbl_BoersenKZ1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_BoersenKZ1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BoersenKZ1.Location = New System.Drawing.Point(61, 163)
        Me.lbl_BoersenKZ1.Name = "lbl_BoersenKZ1"
        Me.lbl_BoersenKZ1.Size = New System.Drawing.Size(40, 23)
        Me.lbl_BoersenKZ1.TabIndex = 381
        Me.lbl_BoersenKZ1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_BoersenKZ1.Visible = False
        '
        'lbl_VorgabeLand
        '
        Me.lbl_VorgabeLand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_VorgabeLand.Location = New System.Drawing.Point(150, 167)
        Me.lbl_VorgabeLand.Name = "lbl_VorgabeLand"
        Me.lbl_VorgabeLand.Size = New System.Drawing.Size(69, 18)
        Me.lbl_VorgabeLand.TabIndex = 393
        Me.lbl_VorgabeLand.Text = "   "
        Me.lbl_VorgabeLand.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(7, 31)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(54, 15)
        Me.Label38.TabIndex = 380
        Me.Label38.Text = "Risikokl."
        '
        'comzLand
        '
        Me.comzLand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comzLand.DropDownWidth = 220
        Me.comzLand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comzLand.FormattingEnabled = True
        Me.comzLand.IntegralHeight = False
        Me.comzLand.Location = New System.Drawing.Point(61, 54)
        Me.comzLand.MaxDropDownItems = 25
        Me.comzLand.Name = "comzLand"
        Me.comzLand.Size = New System.Drawing.Size(164, 23)
        Me.comzLand.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(7, 54)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(48, 21)
        Me.Label39.TabIndex = 212
        Me.Label39.Text = "Land"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(7, 109)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 15)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Börse"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label41.Visible = False
        '
        'comiSicherheit
        '
        Me.comiSicherheit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiSicherheit.DropDownWidth = 220
        Me.comiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiSicherheit.FormattingEnabled = True
        Me.comiSicherheit.Location = New System.Drawing.Point(61, 28)
        Me.comiSicherheit.Name = "comiSicherheit"
        Me.comiSicherheit.Size = New System.Drawing.Size(164, 23)
        Me.comiSicherheit.TabIndex = 0
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(7, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 21)
        Me.Label44.TabIndex = 210
        Me.Label44.Text = "Branche"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupZinsenAnleihe
        '
        Me.GroupZinsenAnleihe.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupZinsenAnleihe.Appearance.Options.UseBackColor = True
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label48)
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label7)
        Me.GroupZinsenAnleihe.Controls.Add(Me.TxtpQSteuerPZINS)
        Me.GroupZinsenAnleihe.Controls.Add(Me.LblpRendite)
        Me.GroupZinsenAnleihe.Controls.Add(Me.But_InfoVerlZinskupon)
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label130)
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label131)
        Me.GroupZinsenAnleihe.Controls.Add(Me.comiIntervallAllMon)
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label132)
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label1Zinstermin)
        Me.GroupZinsenAnleihe.Controls.Add(Me.txtdErsterZinstermin)
        Me.GroupZinsenAnleihe.Controls.Add(Me.txtpZinssatz1)
        Me.GroupZinsenAnleihe.Controls.Add(Me.lbl_ZinslaufAb)
        Me.GroupZinsenAnleihe.Controls.Add(Me.txtdZinslaufAb)
        Me.GroupZinsenAnleihe.Controls.Add(Me.chk_verlZiSchein)
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label134)
        Me.GroupZinsenAnleihe.Controls.Add(Me.Label135)
        Me.GroupZinsenAnleihe.Location = New System.Drawing.Point(10, 438)
        Me.GroupZinsenAnleihe.LookAndFeel.SkinName = "iMaginary"
        Me.GroupZinsenAnleihe.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupZinsenAnleihe.Name = "GroupZinsenAnleihe"
        Me.GroupZinsenAnleihe.Size = New System.Drawing.Size(360, 194)
        Me.GroupZinsenAnleihe.TabIndex = 454
        Me.GroupZinsenAnleihe.Text = " Zinsertrag"
        Me.GroupZinsenAnleihe.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.Location = New System.Drawing.Point(5, 84)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(107, 15)
        Me.Label48.TabIndex = 451
        Me.Label48.Text = "Quellensteuersatz"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(197, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 13)
        Me.Label7.TabIndex = 451
        Me.Label7.Text = "% (Auslandswertpapiere)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtpQSteuerPZINS
        '
        Me.TxtpQSteuerPZINS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpQSteuerPZINS.Location = New System.Drawing.Point(114, 81)
        Me.TxtpQSteuerPZINS.Name = "TxtpQSteuerPZINS"
        Me.TxtpQSteuerPZINS.Size = New System.Drawing.Size(80, 21)
        Me.TxtpQSteuerPZINS.TabIndex = 2
        Me.TxtpQSteuerPZINS.Text = "0"
        Me.TxtpQSteuerPZINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblpRendite
        '
        Me.LblpRendite.BackColor = System.Drawing.Color.White
        Me.LblpRendite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblpRendite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblpRendite.Location = New System.Drawing.Point(273, 25)
        Me.LblpRendite.Name = "LblpRendite"
        Me.LblpRendite.Size = New System.Drawing.Size(62, 21)
        Me.LblpRendite.TabIndex = 386
        Me.LblpRendite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblpRendite.Visible = False
        '
        'But_InfoVerlZinskupon
        '
        Me.But_InfoVerlZinskupon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_InfoVerlZinskupon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_InfoVerlZinskupon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_InfoVerlZinskupon.Location = New System.Drawing.Point(224, 109)
        Me.But_InfoVerlZinskupon.Name = "But_InfoVerlZinskupon"
        Me.But_InfoVerlZinskupon.Size = New System.Drawing.Size(21, 21)
        Me.But_InfoVerlZinskupon.TabIndex = 3
        Me.But_InfoVerlZinskupon.TabStop = False
        Me.But_InfoVerlZinskupon.Text = "i"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(5, 28)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(76, 15)
        Me.Label130.TabIndex = 379
        Me.Label130.Text = "Zinssatz p.a."
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.DimGray
        Me.Label131.Location = New System.Drawing.Point(339, 28)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(18, 15)
        Me.Label131.TabIndex = 385
        Me.Label131.Text = "%"
        Me.Label131.Visible = False
        '
        'comiIntervallAllMon
        '
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMon.FormattingEnabled = True
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(114, 52)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(131, 23)
        Me.comiIntervallAllMon.TabIndex = 1
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(5, 55)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(73, 15)
        Me.Label132.TabIndex = 381
        Me.Label132.Text = "Zinsintervall"
        '
        'Label1Zinstermin
        '
        Me.Label1Zinstermin.AutoSize = True
        Me.Label1Zinstermin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1Zinstermin.Location = New System.Drawing.Point(5, 164)
        Me.Label1Zinstermin.Name = "Label1Zinstermin"
        Me.Label1Zinstermin.Size = New System.Drawing.Size(79, 15)
        Me.Label1Zinstermin.TabIndex = 380
        Me.Label1Zinstermin.Text = "1. Zinstermin"
        Me.Label1Zinstermin.Visible = False
        '
        'txtdErsterZinstermin
        '
        Me.txtdErsterZinstermin.BackColor = System.Drawing.SystemColors.Window
        Me.txtdErsterZinstermin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdErsterZinstermin.Location = New System.Drawing.Point(114, 161)
        Me.txtdErsterZinstermin.Name = "txtdErsterZinstermin"
        Me.txtdErsterZinstermin.Size = New System.Drawing.Size(100, 21)
        Me.txtdErsterZinstermin.TabIndex = 5
        Me.txtdErsterZinstermin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdErsterZinstermin.Visible = False
        '
        'txtpZinssatz1
        '
        Me.txtpZinssatz1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpZinssatz1.Location = New System.Drawing.Point(114, 25)
        Me.txtpZinssatz1.Name = "txtpZinssatz1"
        Me.txtpZinssatz1.Size = New System.Drawing.Size(80, 21)
        Me.txtpZinssatz1.TabIndex = 0
        Me.txtpZinssatz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_ZinslaufAb
        '
        Me.lbl_ZinslaufAb.AutoSize = True
        Me.lbl_ZinslaufAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZinslaufAb.Location = New System.Drawing.Point(5, 137)
        Me.lbl_ZinslaufAb.Name = "lbl_ZinslaufAb"
        Me.lbl_ZinslaufAb.Size = New System.Drawing.Size(68, 15)
        Me.lbl_ZinslaufAb.TabIndex = 383
        Me.lbl_ZinslaufAb.Text = "Zinslauf ab"
        Me.lbl_ZinslaufAb.Visible = False
        '
        'txtdZinslaufAb
        '
        Me.txtdZinslaufAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdZinslaufAb.Location = New System.Drawing.Point(114, 134)
        Me.txtdZinslaufAb.Name = "txtdZinslaufAb"
        Me.txtdZinslaufAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdZinslaufAb.TabIndex = 4
        Me.txtdZinslaufAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdZinslaufAb.Visible = False
        '
        'chk_verlZiSchein
        '
        Me.chk_verlZiSchein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_verlZiSchein.Location = New System.Drawing.Point(8, 110)
        Me.chk_verlZiSchein.Name = "chk_verlZiSchein"
        Me.chk_verlZiSchein.Size = New System.Drawing.Size(210, 21)
        Me.chk_verlZiSchein.TabIndex = 376
        Me.chk_verlZiSchein.Text = "Verlängerter erster Zinskuponzeitraum"
        Me.chk_verlZiSchein.UseVisualStyleBackColor = True
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(197, 28)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(18, 15)
        Me.Label134.TabIndex = 384
        Me.Label134.Text = "%"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.DimGray
        Me.Label135.Location = New System.Drawing.Point(259, 28)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(50, 15)
        Me.Label135.TabIndex = 382
        Me.Label135.Text = "Rendite"
        Me.Label135.Visible = False
        '
        'GroupErtragFonds
        '
        Me.GroupErtragFonds.Controls.Add(Me.LabelControlDividende)
        Me.GroupErtragFonds.Controls.Add(Me.PanelStPflAnteil)
        Me.GroupErtragFonds.Controls.Add(Me.Rad_ausschuettend)
        Me.GroupErtragFonds.Controls.Add(Me.lblwErtragEuroGesamt)
        Me.GroupErtragFonds.Controls.Add(Me.txtwDividende)
        Me.GroupErtragFonds.Controls.Add(Me.Label53)
        Me.GroupErtragFonds.Controls.Add(Me.Label57)
        Me.GroupErtragFonds.Controls.Add(Me.txttErtragsdatum)
        Me.GroupErtragFonds.Controls.Add(Me.TxtpQSteuerP)
        Me.GroupErtragFonds.Controls.Add(Me.Label59)
        Me.GroupErtragFonds.Controls.Add(Me.Label61)
        Me.GroupErtragFonds.Controls.Add(Me.Rad_thesaurierend)
        Me.GroupErtragFonds.Controls.Add(Me.Label63)
        Me.GroupErtragFonds.Controls.Add(Me.Label65)
        Me.GroupErtragFonds.Controls.Add(Me.lblwErtragEuro)
        Me.GroupErtragFonds.Controls.Add(Me.LabelW3)
        Me.GroupErtragFonds.Controls.Add(Me.Label69)
        Me.GroupErtragFonds.Controls.Add(Me.Label64)
        Me.GroupErtragFonds.Location = New System.Drawing.Point(635, 10)
        Me.GroupErtragFonds.LookAndFeel.SkinName = "iMaginary"
        Me.GroupErtragFonds.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupErtragFonds.Name = "GroupErtragFonds"
        Me.GroupErtragFonds.Size = New System.Drawing.Size(360, 194)
        Me.GroupErtragFonds.TabIndex = 455
        Me.GroupErtragFonds.Text = " Voraussichtlicher Ertrag in der Zukunft (optional)"
        '
        'LabelControlDividende
        '
        Me.LabelControlDividende.Appearance.Image = My.Resources.Resources.information
        Me.LabelControlDividende.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelControlDividende.Appearance.Options.UseImage = True
        Me.LabelControlDividende.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControlDividende.Location = New System.Drawing.Point(0, 0)
        Me.LabelControlDividende.LookAndFeel.SkinName = "iMaginary"
        Me.LabelControlDividende.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControlDividende.Name = "LabelControlDividende"
        Me.LabelControlDividende.Size = New System.Drawing.Size(342, 20)
        ToolTipItem1.Appearance.Image = My.Resources.Resources.information
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = My.Resources.Resources.information
        ToolTipItem1.Text = "Ein Eintrag ist nicht unbedingt erforderlich. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eingetragene Beträge werden als zuk" & _
            "ünftiger Ertrag angesetzt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Änderungen sind nur über E" & _
            "INSTELLUNGEN > WERTPAPIERE möglich."
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LabelControlDividende.SuperTip = SuperToolTip1
        Me.LabelControlDividende.TabIndex = 0
        Me.LabelControlDividende.Text = "   "
        '
        'PanelStPflAnteil
        '
        Me.PanelStPflAnteil.Controls.Add(Me.txtwSteuerpflAnteil)
        Me.PanelStPflAnteil.Controls.Add(Me.Label66)
        Me.PanelStPflAnteil.Controls.Add(Me.LblwSteuerpflAnteilEUR)
        Me.PanelStPflAnteil.Controls.Add(Me.Label52)
        Me.PanelStPflAnteil.Controls.Add(Me.LblwSteuerpflAnteilEURGesamt)
        Me.PanelStPflAnteil.Controls.Add(Me.Label56)
        Me.PanelStPflAnteil.Controls.Add(Me.Label60)
        Me.PanelStPflAnteil.Controls.Add(Me.LabelW5)
        Me.PanelStPflAnteil.Location = New System.Drawing.Point(1, 114)
        Me.PanelStPflAnteil.Name = "PanelStPflAnteil"
        Me.PanelStPflAnteil.Size = New System.Drawing.Size(341, 49)
        Me.PanelStPflAnteil.TabIndex = 5
        '
        'txtwSteuerpflAnteil
        '
        Me.txtwSteuerpflAnteil.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwSteuerpflAnteil.Location = New System.Drawing.Point(137, 3)
        Me.txtwSteuerpflAnteil.Name = "txtwSteuerpflAnteil"
        Me.txtwSteuerpflAnteil.Size = New System.Drawing.Size(80, 21)
        Me.txtwSteuerpflAnteil.TabIndex = 0
        Me.txtwSteuerpflAnteil.Text = "0,00"
        Me.txtwSteuerpflAnteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.DimGray
        Me.Label66.Location = New System.Drawing.Point(4, 6)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(128, 15)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "Steuerpflichtiger Anteil"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblwSteuerpflAnteilEUR
        '
        Me.LblwSteuerpflAnteilEUR.BackColor = System.Drawing.Color.Transparent
        Me.LblwSteuerpflAnteilEUR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblwSteuerpflAnteilEUR.Location = New System.Drawing.Point(137, 26)
        Me.LblwSteuerpflAnteilEUR.Name = "LblwSteuerpflAnteilEUR"
        Me.LblwSteuerpflAnteilEUR.Size = New System.Drawing.Size(80, 21)
        Me.LblwSteuerpflAnteilEUR.TabIndex = 1
        Me.LblwSteuerpflAnteilEUR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.DimGray
        Me.Label52.Location = New System.Drawing.Point(22, 29)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(58, 15)
        Me.Label52.TabIndex = 395
        Me.Label52.Text = "pro Stück"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblwSteuerpflAnteilEURGesamt
        '
        Me.LblwSteuerpflAnteilEURGesamt.BackColor = System.Drawing.Color.Transparent
        Me.LblwSteuerpflAnteilEURGesamt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblwSteuerpflAnteilEURGesamt.Location = New System.Drawing.Point(251, 26)
        Me.LblwSteuerpflAnteilEURGesamt.Name = "LblwSteuerpflAnteilEURGesamt"
        Me.LblwSteuerpflAnteilEURGesamt.Size = New System.Drawing.Size(87, 21)
        Me.LblwSteuerpflAnteilEURGesamt.TabIndex = 392
        Me.LblwSteuerpflAnteilEURGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblwSteuerpflAnteilEURGesamt.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(259, 6)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 13)
        Me.Label56.TabIndex = 394
        Me.Label56.Text = "pro Stück"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(219, 30)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(30, 13)
        Me.Label60.TabIndex = 390
        Me.Label60.Text = "EUR"
        '
        'LabelW5
        '
        Me.LabelW5.AutoSize = True
        Me.LabelW5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelW5.Location = New System.Drawing.Point(219, 6)
        Me.LabelW5.Name = "LabelW5"
        Me.LabelW5.Size = New System.Drawing.Size(30, 13)
        Me.LabelW5.TabIndex = 391
        Me.LabelW5.Text = "EUR"
        Me.LabelW5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rad_ausschuettend
        '
        Me.Rad_ausschuettend.AutoSize = True
        Me.Rad_ausschuettend.Checked = True
        Me.Rad_ausschuettend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ausschuettend.Location = New System.Drawing.Point(138, 23)
        Me.Rad_ausschuettend.Name = "Rad_ausschuettend"
        Me.Rad_ausschuettend.Size = New System.Drawing.Size(89, 17)
        Me.Rad_ausschuettend.TabIndex = 0
        Me.Rad_ausschuettend.TabStop = True
        Me.Rad_ausschuettend.Text = "ausschüttend"
        Me.Rad_ausschuettend.UseVisualStyleBackColor = True
        '
        'lblwErtragEuroGesamt
        '
        Me.lblwErtragEuroGesamt.BackColor = System.Drawing.Color.Transparent
        Me.lblwErtragEuroGesamt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwErtragEuroGesamt.Location = New System.Drawing.Point(252, 92)
        Me.lblwErtragEuroGesamt.Name = "lblwErtragEuroGesamt"
        Me.lblwErtragEuroGesamt.Size = New System.Drawing.Size(87, 21)
        Me.lblwErtragEuroGesamt.TabIndex = 396
        Me.lblwErtragEuroGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwErtragEuroGesamt.Visible = False
        '
        'txtwDividende
        '
        Me.txtwDividende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwDividende.Location = New System.Drawing.Point(138, 67)
        Me.txtwDividende.Name = "txtwDividende"
        Me.txtwDividende.Size = New System.Drawing.Size(80, 21)
        Me.txtwDividende.TabIndex = 3
        Me.txtwDividende.Text = "0,00"
        Me.txtwDividende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.DimGray
        Me.Label53.Location = New System.Drawing.Point(5, 70)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(121, 15)
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "vorauss. Bruttoertrag"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.DimGray
        Me.Label57.Location = New System.Drawing.Point(5, 46)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(108, 15)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Ausschüttung zum"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txttErtragsdatum
        '
        Me.txttErtragsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttErtragsdatum.Location = New System.Drawing.Point(138, 43)
        Me.txttErtragsdatum.Name = "txttErtragsdatum"
        Me.txttErtragsdatum.Size = New System.Drawing.Size(80, 21)
        Me.txttErtragsdatum.TabIndex = 2
        Me.txttErtragsdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtpQSteuerP
        '
        Me.TxtpQSteuerP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpQSteuerP.Location = New System.Drawing.Point(138, 165)
        Me.TxtpQSteuerP.Name = "TxtpQSteuerP"
        Me.TxtpQSteuerP.Size = New System.Drawing.Size(80, 21)
        Me.TxtpQSteuerP.TabIndex = 6
        Me.TxtpQSteuerP.Text = "0"
        Me.TxtpQSteuerP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.DimGray
        Me.Label59.Location = New System.Drawing.Point(5, 168)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(107, 15)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "Quellensteuersatz"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(220, 168)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(68, 13)
        Me.Label61.TabIndex = 10
        Me.Label61.Text = "%   (Ausland)"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rad_thesaurierend
        '
        Me.Rad_thesaurierend.AutoSize = True
        Me.Rad_thesaurierend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_thesaurierend.Location = New System.Drawing.Point(234, 22)
        Me.Rad_thesaurierend.Name = "Rad_thesaurierend"
        Me.Rad_thesaurierend.Size = New System.Drawing.Size(89, 17)
        Me.Rad_thesaurierend.TabIndex = 1
        Me.Rad_thesaurierend.TabStop = True
        Me.Rad_thesaurierend.Text = "thesaurierend"
        Me.Rad_thesaurierend.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(221, 47)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(42, 13)
        Me.Label63.TabIndex = 382
        Me.Label63.Text = "TT.MM"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(260, 70)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(53, 13)
        Me.Label65.TabIndex = 384
        Me.Label65.Text = "pro Stück"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwErtragEuro
        '
        Me.lblwErtragEuro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwErtragEuro.Location = New System.Drawing.Point(138, 91)
        Me.lblwErtragEuro.Name = "lblwErtragEuro"
        Me.lblwErtragEuro.Size = New System.Drawing.Size(80, 23)
        Me.lblwErtragEuro.TabIndex = 4
        Me.lblwErtragEuro.Text = "0,00"
        Me.lblwErtragEuro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelW3
        '
        Me.LabelW3.AutoSize = True
        Me.LabelW3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelW3.Location = New System.Drawing.Point(220, 70)
        Me.LabelW3.Name = "LabelW3"
        Me.LabelW3.Size = New System.Drawing.Size(30, 13)
        Me.LabelW3.TabIndex = 383
        Me.LabelW3.Text = "EUR"
        Me.LabelW3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.DimGray
        Me.Label69.Location = New System.Drawing.Point(22, 95)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(58, 15)
        Me.Label69.TabIndex = 386
        Me.Label69.Text = "pro Stück"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(220, 95)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(30, 13)
        Me.Label64.TabIndex = 5
        Me.Label64.Text = "EUR"
        '
        'GroupControlWertpapier
        '
        Me.GroupControlWertpapier.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControlWertpapier.Appearance.Options.UseBackColor = True
        Me.GroupControlWertpapier.Controls.Add(Me.LabelLaufzeitende2)
        Me.GroupControlWertpapier.Controls.Add(Me.LabelLaufzeitende)
        Me.GroupControlWertpapier.Controls.Add(Me.txtdEnddatum)
        Me.GroupControlWertpapier.Controls.Add(Me.lbl_ISIN)
        Me.GroupControlWertpapier.Controls.Add(Me.txtswpkz3)
        Me.GroupControlWertpapier.Controls.Add(Me.Label5)
        Me.GroupControlWertpapier.Controls.Add(Me.Label14)
        Me.GroupControlWertpapier.Controls.Add(Me.txtswpkz2)
        Me.GroupControlWertpapier.Controls.Add(Me.but_WPBezeichnung_aendern)
        Me.GroupControlWertpapier.Controls.Add(Me.but_ISIN_aendern)
        Me.GroupControlWertpapier.Controls.Add(Me.comzWaehrung)
        Me.GroupControlWertpapier.Controls.Add(Me.Label2)
        Me.GroupControlWertpapier.Controls.Add(Me.Label3)
        Me.GroupControlWertpapier.Controls.Add(Me.txtswpkz1)
        Me.GroupControlWertpapier.Controls.Add(Me.Label1)
        Me.GroupControlWertpapier.Controls.Add(Me.Label6)
        Me.GroupControlWertpapier.Controls.Add(Me.Label10)
        Me.GroupControlWertpapier.Controls.Add(Me.comiWPArt)
        Me.GroupControlWertpapier.Controls.Add(Me.txt_KennNr)
        Me.GroupControlWertpapier.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupControlWertpapier.Controls.Add(Me.Label_WPBez)
        Me.GroupControlWertpapier.Controls.Add(Me.Label4)
        Me.GroupControlWertpapier.Location = New System.Drawing.Point(10, 10)
        Me.GroupControlWertpapier.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlWertpapier.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlWertpapier.Name = "GroupControlWertpapier"
        Me.GroupControlWertpapier.Size = New System.Drawing.Size(360, 194)
        Me.GroupControlWertpapier.TabIndex = 452
        Me.GroupControlWertpapier.Text = " Wertpapier"
        '
        'LabelLaufzeitende2
        '
        Me.LabelLaufzeitende2.AutoSize = True
        Me.LabelLaufzeitende2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLaufzeitende2.Location = New System.Drawing.Point(201, 113)
        Me.LabelLaufzeitende2.Name = "LabelLaufzeitende2"
        Me.LabelLaufzeitende2.Size = New System.Drawing.Size(139, 15)
        Me.LabelLaufzeitende2.TabIndex = 402
        Me.LabelLaufzeitende2.Text = "(auch letzter Zinstermin)"
        Me.LabelLaufzeitende2.Visible = False
        '
        'LabelLaufzeitende
        '
        Me.LabelLaufzeitende.AutoSize = True
        Me.LabelLaufzeitende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLaufzeitende.Location = New System.Drawing.Point(7, 113)
        Me.LabelLaufzeitende.Name = "LabelLaufzeitende"
        Me.LabelLaufzeitende.Size = New System.Drawing.Size(77, 15)
        Me.LabelLaufzeitende.TabIndex = 401
        Me.LabelLaufzeitende.Text = "Laufzeitende"
        Me.LabelLaufzeitende.Visible = False
        '
        'txtdEnddatum
        '
        Me.txtdEnddatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdEnddatum.Location = New System.Drawing.Point(95, 110)
        Me.txtdEnddatum.Name = "txtdEnddatum"
        Me.txtdEnddatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdEnddatum.TabIndex = 5
        Me.txtdEnddatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdEnddatum.Visible = False
        '
        'lbl_ISIN
        '
        Me.lbl_ISIN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_ISIN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ISIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ISIN.Location = New System.Drawing.Point(95, 25)
        Me.lbl_ISIN.Name = "lbl_ISIN"
        Me.lbl_ISIN.Size = New System.Drawing.Size(107, 23)
        Me.lbl_ISIN.TabIndex = 0
        Me.lbl_ISIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipController1.SetToolTip(Me.lbl_ISIN, "Klick: ISIN in Zwischenablage kopieren")
        '
        'txtswpkz3
        '
        Me.txtswpkz3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtswpkz3.Location = New System.Drawing.Point(236, 169)
        Me.txtswpkz3.Name = "txtswpkz3"
        Me.txtswpkz3.Size = New System.Drawing.Size(99, 21)
        Me.txtswpkz3.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(236, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 397
        Me.Label5.Text = "Reuters Instr. Code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(7, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 21)
        Me.Label14.TabIndex = 395
        Me.Label14.Text = "Symbol"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtswpkz2
        '
        Me.txtswpkz2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtswpkz2.Location = New System.Drawing.Point(95, 192)
        Me.txtswpkz2.Name = "txtswpkz2"
        Me.txtswpkz2.Size = New System.Drawing.Size(100, 21)
        Me.txtswpkz2.TabIndex = 8
        Me.txtswpkz2.Visible = False
        '
        'but_WPBezeichnung_aendern
        '
        Me.but_WPBezeichnung_aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WPBezeichnung_aendern.FlatAppearance.BorderSize = 0
        Me.but_WPBezeichnung_aendern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_WPBezeichnung_aendern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_WPBezeichnung_aendern.Image = My.Resources.Resources.page_white_edit
        Me.but_WPBezeichnung_aendern.Location = New System.Drawing.Point(336, 52)
        Me.but_WPBezeichnung_aendern.Name = "but_WPBezeichnung_aendern"
        Me.but_WPBezeichnung_aendern.Size = New System.Drawing.Size(21, 21)
        Me.but_WPBezeichnung_aendern.TabIndex = 387
        Me.but_WPBezeichnung_aendern.TabStop = False
        Me.but_WPBezeichnung_aendern.UseVisualStyleBackColor = True
        Me.but_WPBezeichnung_aendern.Visible = False
        '
        'but_ISIN_aendern
        '
        Me.but_ISIN_aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ISIN_aendern.FlatAppearance.BorderSize = 0
        Me.but_ISIN_aendern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_ISIN_aendern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_ISIN_aendern.Image = My.Resources.Resources.page_white_edit
        Me.but_ISIN_aendern.Location = New System.Drawing.Point(200, 27)
        Me.but_ISIN_aendern.Name = "but_ISIN_aendern"
        Me.but_ISIN_aendern.Size = New System.Drawing.Size(21, 21)
        Me.but_ISIN_aendern.TabIndex = 1
        Me.but_ISIN_aendern.TabStop = False
        Me.ToolTip1.SetToolTip(Me.but_ISIN_aendern, "ISIN ändern")
        Me.but_ISIN_aendern.UseVisualStyleBackColor = True
        Me.but_ISIN_aendern.Visible = False
        '
        'comzWaehrung
        '
        Me.comzWaehrung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comzWaehrung.DropDownWidth = 270
        Me.comzWaehrung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comzWaehrung.IntegralHeight = False
        Me.comzWaehrung.Location = New System.Drawing.Point(95, 139)
        Me.comzWaehrung.MaxDropDownItems = 18
        Me.comzWaehrung.Name = "comzWaehrung"
        Me.comzWaehrung.Size = New System.Drawing.Size(53, 23)
        Me.comzWaehrung.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 384
        Me.Label2.Text = "Währung"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 195)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 15)
        Me.Label3.TabIndex = 385
        Me.Label3.Text = "Symbol 2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'txtswpkz1
        '
        Me.txtswpkz1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtswpkz1.Location = New System.Drawing.Point(95, 168)
        Me.txtswpkz1.Name = "txtswpkz1"
        Me.txtswpkz1.Size = New System.Drawing.Size(100, 21)
        Me.txtswpkz1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ISIN"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(226, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "WKN"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 15)
        Me.Label10.TabIndex = 379
        Me.Label10.Text = "Art"
        '
        'comiWPArt
        '
        Me.comiWPArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiWPArt.DropDownWidth = 240
        Me.comiWPArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiWPArt.FormattingEnabled = True
        Me.comiWPArt.Location = New System.Drawing.Point(95, 81)
        Me.comiWPArt.MaxDropDownItems = 20
        Me.comiWPArt.Name = "comiWPArt"
        Me.comiWPArt.Size = New System.Drawing.Size(240, 23)
        Me.comiWPArt.TabIndex = 4
        '
        'txt_KennNr
        '
        Me.txt_KennNr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_KennNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_KennNr.Location = New System.Drawing.Point(262, 27)
        Me.txt_KennNr.MaxLength = 7
        Me.txt_KennNr.Name = "txt_KennNr"
        Me.txt_KennNr.Size = New System.Drawing.Size(73, 21)
        Me.txt_KennNr.TabIndex = 2
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Bezeichnung.Enabled = False
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(95, 54)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(240, 21)
        Me.txt_Bezeichnung.TabIndex = 3
        '
        'Label_WPBez
        '
        Me.Label_WPBez.AutoSize = True
        Me.Label_WPBez.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WPBez.Location = New System.Drawing.Point(7, 56)
        Me.Label_WPBez.Name = "Label_WPBez"
        Me.Label_WPBez.Size = New System.Drawing.Size(78, 15)
        Me.Label_WPBez.TabIndex = 7
        Me.Label_WPBez.Text = "Bezeichnung"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(207, 169)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 21)
        Me.Label4.TabIndex = 403
        Me.Label4.Text = "RIC"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(376, 1234)
        Me.txt_Memo.MaxLength = 5000
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(127, 29)
        Me.txt_Memo.TabIndex = 458
        Me.txt_Memo.Visible = False
        '
        'LabelKursAkt
        '
        Me.LabelKursAkt.BackColor = System.Drawing.Color.Transparent
        Me.LabelKursAkt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelKursAkt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelKursAkt.Location = New System.Drawing.Point(30, 217)
        Me.LabelKursAkt.Name = "LabelKursAkt"
        Me.LabelKursAkt.Size = New System.Drawing.Size(165, 14)
        Me.LabelKursAkt.TabIndex = 459
        Me.LabelKursAkt.Text = "Automatische Kursaktualisierung"
        Me.LabelKursAkt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelKursAkt, "Klicken zum Aktivieren/Deaktivieren")
        '
        'Form_Wertpapierdaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1002, 622)
        Me.Controls.Add(Me.LabelKursAkt)
        Me.Controls.Add(Me.txt_Memo)
        Me.Controls.Add(Me.chk_KursAktualisierung)
        Me.Controls.Add(Me.GroupControlInfoSeite)
        Me.Controls.Add(Me.GroupControlTextVorKurs)
        Me.Controls.Add(Me.GroupControlSonstiges)
        Me.Controls.Add(Me.GroupZinsenAnleihe)
        Me.Controls.Add(Me.GroupErtragFonds)
        Me.Controls.Add(Me.GroupControlWertpapier)
        Me.Name = "Form_Wertpapierdaten"
        Me.Text = "Form_Wertpapierdaten"
        CType(Me.GroupControlInfoSeite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlInfoSeite.ResumeLayout(False)
        Me.GroupControlInfoSeite.PerformLayout()
        CType(Me.GroupControlTextVorKurs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlTextVorKurs.ResumeLayout(False)
        Me.GroupControlTextVorKurs.PerformLayout()
        CType(Me.GroupControlSonstiges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlSonstiges.ResumeLayout(False)
        Me.GroupControlSonstiges.PerformLayout()
        CType(Me.GroupZinsenAnleihe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupZinsenAnleihe.ResumeLayout(False)
        Me.GroupZinsenAnleihe.PerformLayout()
        CType(Me.GroupErtragFonds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupErtragFonds.ResumeLayout(False)
        Me.GroupErtragFonds.PerformLayout()
        Me.PanelStPflAnteil.ResumeLayout(False)
        Me.PanelStPflAnteil.PerformLayout()
        CType(Me.GroupControlWertpapier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlWertpapier.ResumeLayout(False)
        Me.GroupControlWertpapier.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
