<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Person
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Person))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.txtdGebdat = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtbAnzKinder = New System.Windows.Forms.TextBox
        Me.com_Berufsart = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.com_FamStand = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.com_Gueterstand = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtwZuVerstEink = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.chk_ZASTFrei = New System.Windows.Forms.CheckBox
        Me.com_Land = New System.Windows.Forms.ComboBox
        Me.txtpSpitzensteuersatz = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtpKirchensteuersatz = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtwBruttoJahreseinkommen = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.com_Staatsangeh = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txt_PLZ = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txt_Ort = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txt_Strasse = New System.Windows.Forms.TextBox
        Me.txtdBeschaeftigtSeit = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt_Arbeitgeber = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txt_Beruf = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_Vorname = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.radJMann = New System.Windows.Forms.RadioButton
        Me.radJFrau = New System.Windows.Forms.RadioButton
        Me.chk_KiSt = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.labelWer = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelKategorie = New System.Windows.Forms.Label
        Me.ComgBetreuer = New System.Windows.Forms.ComboBox
        Me.txt_Kategorie = New System.Windows.Forms.TextBox
        Me.LabelBetreuer = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.com_PartnerArt = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelAlter = New System.Windows.Forms.Label
        Me.txt_Telefon = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_EMail = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt_sonstiges = New System.Windows.Forms.TextBox
        Me.but_eMail = New System.Windows.Forms.Button
        Me.com_Titel = New System.Windows.Forms.ComboBox
        Me.LabelFax = New System.Windows.Forms.Label
        Me.txt_Fax = New System.Windows.Forms.TextBox
        Me.txt_Zusatz = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.But_NameUebernehmen = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label18 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.But_Briefadresse1 = New System.Windows.Forms.Button
        Me.chk_AdresseWiePers1 = New System.Windows.Forms.CheckBox
        Me.chk_Kunde = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'txt_Name
        '
        Me.txt_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Name.Location = New System.Drawing.Point(97, 77)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(220, 21)
        Me.txt_Name.TabIndex = 3
        '
        'txtdGebdat
        '
        Me.txtdGebdat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdGebdat.Location = New System.Drawing.Point(498, 51)
        Me.txtdGebdat.Name = "txtdGebdat"
        Me.txtdGebdat.Size = New System.Drawing.Size(98, 21)
        Me.txtdGebdat.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(374, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Geburtsdatum"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(374, 206)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Berufsstellung"
        '
        'txtbAnzKinder
        '
        Me.txtbAnzKinder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbAnzKinder.Location = New System.Drawing.Point(498, 175)
        Me.txtbAnzKinder.Name = "txtbAnzKinder"
        Me.txtbAnzKinder.Size = New System.Drawing.Size(36, 21)
        Me.txtbAnzKinder.TabIndex = 23
        Me.txtbAnzKinder.Text = "0"
        '
        'com_Berufsart
        '
        Me.com_Berufsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Berufsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Berufsart.FormattingEnabled = True
        Me.com_Berufsart.Location = New System.Drawing.Point(498, 202)
        Me.com_Berufsart.Name = "com_Berufsart"
        Me.com_Berufsart.Size = New System.Drawing.Size(200, 23)
        Me.com_Berufsart.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(374, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "unterhaltsber. Kinder"
        '
        'com_FamStand
        '
        Me.com_FamStand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_FamStand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_FamStand.FormattingEnabled = True
        Me.com_FamStand.Location = New System.Drawing.Point(498, 107)
        Me.com_FamStand.Name = "com_FamStand"
        Me.com_FamStand.Size = New System.Drawing.Size(200, 23)
        Me.com_FamStand.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(374, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Familienstand"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(374, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Güterstand"
        '
        'com_Gueterstand
        '
        Me.com_Gueterstand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Gueterstand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Gueterstand.FormattingEnabled = True
        Me.com_Gueterstand.Location = New System.Drawing.Point(498, 136)
        Me.com_Gueterstand.Name = "com_Gueterstand"
        Me.com_Gueterstand.Size = New System.Drawing.Size(200, 23)
        Me.com_Gueterstand.TabIndex = 22
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(596, 68)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(14, 15)
        Me.Label46.TabIndex = 28
        Me.Label46.Text = "€"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(357, 60)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(102, 15)
        Me.Label47.TabIndex = 42
        Me.Label47.Text = "Zu verst. Eink. ca."
        '
        'txtwZuVerstEink
        '
        Me.txtwZuVerstEink.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwZuVerstEink.Location = New System.Drawing.Point(481, 57)
        Me.txtwZuVerstEink.Name = "txtwZuVerstEink"
        Me.txtwZuVerstEink.Size = New System.Drawing.Size(112, 21)
        Me.txtwZuVerstEink.TabIndex = 4
        Me.txtwZuVerstEink.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(595, 40)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(14, 15)
        Me.Label45.TabIndex = 26
        Me.Label45.Text = "€"
        '
        'chk_ZASTFrei
        '
        Me.chk_ZASTFrei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ZASTFrei.Location = New System.Drawing.Point(16, 81)
        Me.chk_ZASTFrei.Name = "chk_ZASTFrei"
        Me.chk_ZASTFrei.Size = New System.Drawing.Size(284, 30)
        Me.chk_ZASTFrei.TabIndex = 2
        Me.chk_ZASTFrei.Text = "abgeltungssteuerbefreit über NV-Bescheinigung"
        Me.chk_ZASTFrei.UseVisualStyleBackColor = True
        '
        'com_Land
        '
        Me.com_Land.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.com_Land.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_Land.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Land.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Land.FormattingEnabled = True
        Me.com_Land.IntegralHeight = False
        Me.com_Land.Location = New System.Drawing.Point(97, 229)
        Me.com_Land.MaxDropDownItems = 27
        Me.com_Land.Name = "com_Land"
        Me.com_Land.Size = New System.Drawing.Size(220, 23)
        Me.com_Land.TabIndex = 13
        '
        'txtpSpitzensteuersatz
        '
        Me.txtpSpitzensteuersatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpSpitzensteuersatz.Location = New System.Drawing.Point(481, 84)
        Me.txtpSpitzensteuersatz.Name = "txtpSpitzensteuersatz"
        Me.txtpSpitzensteuersatz.Size = New System.Drawing.Size(65, 21)
        Me.txtpSpitzensteuersatz.TabIndex = 5
        Me.txtpSpitzensteuersatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(357, 88)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(123, 15)
        Me.Label42.TabIndex = 32
        Me.Label42.Text = "Spitzensteuersatz ca."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(194, 33)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 15)
        Me.Label40.TabIndex = 31
        Me.Label40.Text = "%    (0/8/9)"
        '
        'txtpKirchensteuersatz
        '
        Me.txtpKirchensteuersatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpKirchensteuersatz.Location = New System.Drawing.Point(127, 30)
        Me.txtpKirchensteuersatz.Name = "txtpKirchensteuersatz"
        Me.txtpKirchensteuersatz.Size = New System.Drawing.Size(65, 21)
        Me.txtpKirchensteuersatz.TabIndex = 0
        Me.txtpKirchensteuersatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(12, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(106, 15)
        Me.Label39.TabIndex = 29
        Me.Label39.Text = "Kirchensteuersatz"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(357, 33)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(119, 15)
        Me.Label38.TabIndex = 28
        Me.Label38.Text = "Bruttojahreseink. ca."
        '
        'txtwBruttoJahreseinkommen
        '
        Me.txtwBruttoJahreseinkommen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBruttoJahreseinkommen.Location = New System.Drawing.Point(481, 30)
        Me.txtwBruttoJahreseinkommen.Name = "txtwBruttoJahreseinkommen"
        Me.txtwBruttoJahreseinkommen.Size = New System.Drawing.Size(112, 21)
        Me.txtwBruttoJahreseinkommen.TabIndex = 3
        Me.txtwBruttoJahreseinkommen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(374, 82)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(122, 15)
        Me.Label37.TabIndex = 26
        Me.Label37.Text = "Staatsangehörigkeit"
        '
        'com_Staatsangeh
        '
        Me.com_Staatsangeh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.com_Staatsangeh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_Staatsangeh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Staatsangeh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Staatsangeh.FormattingEnabled = True
        Me.com_Staatsangeh.IntegralHeight = False
        Me.com_Staatsangeh.Location = New System.Drawing.Point(498, 78)
        Me.com_Staatsangeh.MaxDropDownItems = 27
        Me.com_Staatsangeh.Name = "com_Staatsangeh"
        Me.com_Staatsangeh.Size = New System.Drawing.Size(200, 23)
        Me.com_Staatsangeh.TabIndex = 20
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(10, 231)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 15)
        Me.Label36.TabIndex = 24
        Me.Label36.Text = "Land"
        '
        'txt_PLZ
        '
        Me.txt_PLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PLZ.Location = New System.Drawing.Point(97, 202)
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(53, 21)
        Me.txt_PLZ.TabIndex = 11
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(10, 205)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(54, 15)
        Me.Label34.TabIndex = 21
        Me.Label34.Text = "PLZ / Ort"
        '
        'txt_Ort
        '
        Me.txt_Ort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Ort.Location = New System.Drawing.Point(156, 202)
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.Size = New System.Drawing.Size(161, 21)
        Me.txt_Ort.TabIndex = 12
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(10, 178)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(44, 15)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "Straße"
        '
        'txt_Strasse
        '
        Me.txt_Strasse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Strasse.Location = New System.Drawing.Point(97, 175)
        Me.txt_Strasse.Name = "txt_Strasse"
        Me.txt_Strasse.Size = New System.Drawing.Size(220, 21)
        Me.txt_Strasse.TabIndex = 10
        '
        'txtdBeschaeftigtSeit
        '
        Me.txtdBeschaeftigtSeit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdBeschaeftigtSeit.Location = New System.Drawing.Point(498, 285)
        Me.txtdBeschaeftigtSeit.Name = "txtdBeschaeftigtSeit"
        Me.txtdBeschaeftigtSeit.Size = New System.Drawing.Size(98, 21)
        Me.txtdBeschaeftigtSeit.TabIndex = 27
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(374, 289)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 15)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "beschäftigt seit"
        '
        'txt_Arbeitgeber
        '
        Me.txt_Arbeitgeber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Arbeitgeber.Location = New System.Drawing.Point(498, 258)
        Me.txt_Arbeitgeber.Name = "txt_Arbeitgeber"
        Me.txt_Arbeitgeber.Size = New System.Drawing.Size(200, 21)
        Me.txt_Arbeitgeber.TabIndex = 26
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(374, 262)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 15)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "Arbeitgeber"
        '
        'txt_Beruf
        '
        Me.txt_Beruf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Beruf.Location = New System.Drawing.Point(498, 231)
        Me.txt_Beruf.Name = "txt_Beruf"
        Me.txt_Beruf.Size = New System.Drawing.Size(200, 21)
        Me.txt_Beruf.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Vorname"
        '
        'txt_Vorname
        '
        Me.txt_Vorname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vorname.Location = New System.Drawing.Point(97, 104)
        Me.txt_Vorname.Name = "txt_Vorname"
        Me.txt_Vorname.Size = New System.Drawing.Size(220, 21)
        Me.txt_Vorname.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(374, 233)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(102, 15)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "ausgeübter Beruf"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(620, 8)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 25)
        Me.but_Abbrechen.TabIndex = 30
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(514, 8)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(100, 25)
        Me.but_OK.TabIndex = 29
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.BackgroundImage = My.Resources.Resources.Help
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(26, 25)
        Me.but_Hilfe.TabIndex = 31
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'radJMann
        '
        Me.radJMann.AutoSize = True
        Me.radJMann.Checked = True
        Me.radJMann.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radJMann.Location = New System.Drawing.Point(97, 49)
        Me.radJMann.Name = "radJMann"
        Me.radJMann.Size = New System.Drawing.Size(51, 17)
        Me.radJMann.TabIndex = 0
        Me.radJMann.TabStop = True
        Me.radJMann.Text = "Herrn"
        Me.radJMann.UseVisualStyleBackColor = True
        '
        'radJFrau
        '
        Me.radJFrau.AutoSize = True
        Me.radJFrau.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radJFrau.Location = New System.Drawing.Point(154, 49)
        Me.radJFrau.Name = "radJFrau"
        Me.radJFrau.Size = New System.Drawing.Size(46, 17)
        Me.radJFrau.TabIndex = 1
        Me.radJFrau.Text = "Frau"
        Me.radJFrau.UseVisualStyleBackColor = True
        '
        'chk_KiSt
        '
        Me.chk_KiSt.AutoSize = True
        Me.chk_KiSt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KiSt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KiSt.Location = New System.Drawing.Point(16, 59)
        Me.chk_KiSt.Name = "chk_KiSt"
        Me.chk_KiSt.Size = New System.Drawing.Size(243, 19)
        Me.chk_KiSt.TabIndex = 1
        Me.chk_KiSt.Text = "Kirchensteuerabzug bei Kapitalerträgen"
        Me.chk_KiSt.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(0, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(728, 2)
        Me.Label8.TabIndex = 48
        '
        'labelWer
        '
        Me.labelWer.BackColor = System.Drawing.Color.Transparent
        Me.labelWer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelWer.Location = New System.Drawing.Point(13, 4)
        Me.labelWer.Name = "labelWer"
        Me.labelWer.Size = New System.Drawing.Size(332, 30)
        Me.labelWer.TabIndex = 49
        Me.labelWer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.LabelKategorie)
        Me.Panel2.Controls.Add(Me.ComgBetreuer)
        Me.Panel2.Controls.Add(Me.labelWer)
        Me.Panel2.Controls.Add(Me.txt_Kategorie)
        Me.Panel2.Controls.Add(Me.LabelBetreuer)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(728, 40)
        Me.Panel2.TabIndex = 0
        '
        'LabelKategorie
        '
        Me.LabelKategorie.BackColor = System.Drawing.Color.Transparent
        Me.LabelKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelKategorie.Location = New System.Drawing.Point(543, 12)
        Me.LabelKategorie.Name = "LabelKategorie"
        Me.LabelKategorie.Size = New System.Drawing.Size(60, 18)
        Me.LabelKategorie.TabIndex = 61
        Me.LabelKategorie.Text = "Kategorie"
        '
        'ComgBetreuer
        '
        Me.ComgBetreuer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComgBetreuer.DropDownWidth = 300
        Me.ComgBetreuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComgBetreuer.FormattingEnabled = True
        Me.ComgBetreuer.Location = New System.Drawing.Point(429, 9)
        Me.ComgBetreuer.Name = "ComgBetreuer"
        Me.ComgBetreuer.Size = New System.Drawing.Size(108, 23)
        Me.ComgBetreuer.TabIndex = 60
        '
        'txt_Kategorie
        '
        Me.txt_Kategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Kategorie.Location = New System.Drawing.Point(605, 9)
        Me.txt_Kategorie.MaxLength = 30
        Me.txt_Kategorie.Name = "txt_Kategorie"
        Me.txt_Kategorie.Size = New System.Drawing.Size(114, 21)
        Me.txt_Kategorie.TabIndex = 18
        '
        'LabelBetreuer
        '
        Me.LabelBetreuer.BackColor = System.Drawing.Color.Transparent
        Me.LabelBetreuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBetreuer.Location = New System.Drawing.Point(374, 12)
        Me.LabelBetreuer.Name = "LabelBetreuer"
        Me.LabelBetreuer.Size = New System.Drawing.Size(54, 18)
        Me.LabelBetreuer.TabIndex = 59
        Me.LabelBetreuer.Text = "Betreuer"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(549, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 15)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "%"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(0, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(720, 2)
        Me.Label10.TabIndex = 52
        '
        'com_PartnerArt
        '
        Me.com_PartnerArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_PartnerArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_PartnerArt.FormattingEnabled = True
        Me.com_PartnerArt.Location = New System.Drawing.Point(84, 1)
        Me.com_PartnerArt.Name = "com_PartnerArt"
        Me.com_PartnerArt.Size = New System.Drawing.Size(220, 23)
        Me.com_PartnerArt.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(-2, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 15)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Zu Person1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.com_PartnerArt)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(13, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(312, 26)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Visible = False
        '
        'LabelAlter
        '
        Me.LabelAlter.AutoSize = True
        Me.LabelAlter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlter.Location = New System.Drawing.Point(602, 54)
        Me.LabelAlter.Name = "LabelAlter"
        Me.LabelAlter.Size = New System.Drawing.Size(16, 15)
        Me.LabelAlter.TabIndex = 6
        Me.LabelAlter.Text = "   "
        '
        'txt_Telefon
        '
        Me.txt_Telefon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefon.Location = New System.Drawing.Point(97, 258)
        Me.txt_Telefon.MaxLength = 50
        Me.txt_Telefon.Name = "txt_Telefon"
        Me.txt_Telefon.Size = New System.Drawing.Size(220, 21)
        Me.txt_Telefon.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 260)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 15)
        Me.Label14.TabIndex = 62
        Me.Label14.Text = "Telefon"
        '
        'txt_EMail
        '
        Me.txt_EMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EMail.Location = New System.Drawing.Point(97, 312)
        Me.txt_EMail.MaxLength = 50
        Me.txt_EMail.Name = "txt_EMail"
        Me.txt_EMail.Size = New System.Drawing.Size(220, 21)
        Me.txt_EMail.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 313)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 15)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "E-Mail"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(374, 315)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 15)
        Me.Label16.TabIndex = 66
        Me.Label16.Text = "sonstiges"
        '
        'txt_sonstiges
        '
        Me.txt_sonstiges.AcceptsReturn = True
        Me.txt_sonstiges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sonstiges.Location = New System.Drawing.Point(498, 312)
        Me.txt_sonstiges.MaxLength = 255
        Me.txt_sonstiges.Multiline = True
        Me.txt_sonstiges.Name = "txt_sonstiges"
        Me.txt_sonstiges.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_sonstiges.Size = New System.Drawing.Size(219, 40)
        Me.txt_sonstiges.TabIndex = 28
        '
        'but_eMail
        '
        Me.but_eMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_eMail.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.but_eMail.Image = CType(resources.GetObject("but_eMail.Image"), System.Drawing.Image)
        Me.but_eMail.Location = New System.Drawing.Point(318, 312)
        Me.but_eMail.Name = "but_eMail"
        Me.but_eMail.Size = New System.Drawing.Size(24, 21)
        Me.but_eMail.TabIndex = 17
        '
        'com_Titel
        '
        Me.com_Titel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Titel.FormattingEnabled = True
        Me.com_Titel.Items.AddRange(New Object() {"", "Dr.", "Prof.", "Prof. Dr."})
        Me.com_Titel.Location = New System.Drawing.Point(202, 48)
        Me.com_Titel.MaxLength = 20
        Me.com_Titel.Name = "com_Titel"
        Me.com_Titel.Size = New System.Drawing.Size(115, 23)
        Me.com_Titel.TabIndex = 2
        '
        'LabelFax
        '
        Me.LabelFax.AutoSize = True
        Me.LabelFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFax.Location = New System.Drawing.Point(10, 287)
        Me.LabelFax.Name = "LabelFax"
        Me.LabelFax.Size = New System.Drawing.Size(26, 15)
        Me.LabelFax.TabIndex = 205
        Me.LabelFax.Text = "Fax"
        '
        'txt_Fax
        '
        Me.txt_Fax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Fax.Location = New System.Drawing.Point(97, 285)
        Me.txt_Fax.MaxLength = 50
        Me.txt_Fax.Name = "txt_Fax"
        Me.txt_Fax.Size = New System.Drawing.Size(220, 21)
        Me.txt_Fax.TabIndex = 15
        '
        'txt_Zusatz
        '
        Me.txt_Zusatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Zusatz.Location = New System.Drawing.Point(97, 131)
        Me.txt_Zusatz.MaxLength = 50
        Me.txt_Zusatz.Name = "txt_Zusatz"
        Me.txt_Zusatz.Size = New System.Drawing.Size(220, 21)
        Me.txt_Zusatz.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 15)
        Me.Label17.TabIndex = 207
        Me.Label17.Text = "Zusatz"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(357, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 15)
        Me.Label12.TabIndex = 208
        Me.Label12.Text = "nur zur Info:"
        '
        'But_NameUebernehmen
        '
        Me.But_NameUebernehmen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_NameUebernehmen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_NameUebernehmen.Image = My.Resources.Resources.status_online
        Me.But_NameUebernehmen.Location = New System.Drawing.Point(318, 77)
        Me.But_NameUebernehmen.Name = "But_NameUebernehmen"
        Me.But_NameUebernehmen.Size = New System.Drawing.Size(24, 21)
        Me.But_NameUebernehmen.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.But_NameUebernehmen, "Familienname von Person1 übernehmen")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(10, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 15)
        Me.Label18.TabIndex = 210
        Me.Label18.Text = "Anrede / Titel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(13, 354)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(704, 148)
        Me.TabControl1.TabIndex = 211
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.txtpKirchensteuersatz)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.chk_ZASTFrei)
        Me.TabPage1.Controls.Add(Me.chk_KiSt)
        Me.TabPage1.Controls.Add(Me.txtwBruttoJahreseinkommen)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.txtpSpitzensteuersatz)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.txtwZuVerstEink)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(696, 122)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Steuerdaten"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'But_Briefadresse1
        '
        Me.But_Briefadresse1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Briefadresse1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Briefadresse1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_Briefadresse1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Briefadresse1.Location = New System.Drawing.Point(40, 8)
        Me.But_Briefadresse1.Name = "But_Briefadresse1"
        Me.But_Briefadresse1.Size = New System.Drawing.Size(130, 25)
        Me.But_Briefadresse1.TabIndex = 213
        Me.But_Briefadresse1.Text = "Briefadresse generieren"
        '
        'chk_AdresseWiePers1
        '
        Me.chk_AdresseWiePers1.AutoSize = True
        Me.chk_AdresseWiePers1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AdresseWiePers1.Location = New System.Drawing.Point(97, 157)
        Me.chk_AdresseWiePers1.Name = "chk_AdresseWiePers1"
        Me.chk_AdresseWiePers1.Size = New System.Drawing.Size(125, 17)
        Me.chk_AdresseWiePers1.TabIndex = 214
        Me.chk_AdresseWiePers1.Text = "Adresse wie Person1"
        Me.chk_AdresseWiePers1.UseVisualStyleBackColor = True
        '
        'chk_Kunde
        '
        Me.chk_Kunde.AutoSize = True
        Me.chk_Kunde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Kunde.Location = New System.Drawing.Point(377, 16)
        Me.chk_Kunde.Name = "chk_Kunde"
        Me.chk_Kunde.Size = New System.Drawing.Size(57, 17)
        Me.chk_Kunde.TabIndex = 215
        Me.chk_Kunde.Text = "Kunde"
        Me.chk_Kunde.UseVisualStyleBackColor = True
        Me.chk_Kunde.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.but_Hilfe)
        Me.Panel3.Controls.Add(Me.But_Briefadresse1)
        Me.Panel3.Controls.Add(Me.but_Abbrechen)
        Me.Panel3.Controls.Add(Me.but_OK)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 551)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(728, 40)
        Me.Panel3.TabIndex = 216
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.txt_Strasse)
        Me.Panel4.Controls.Add(Me.chk_Kunde)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.chk_AdresseWiePers1)
        Me.Panel4.Controls.Add(Me.txtdBeschaeftigtSeit)
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Controls.Add(Me.txt_Ort)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.But_NameUebernehmen)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.txt_Zusatz)
        Me.Panel4.Controls.Add(Me.txt_Arbeitgeber)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.txt_PLZ)
        Me.Panel4.Controls.Add(Me.LabelFax)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.txt_Fax)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.com_Titel)
        Me.Panel4.Controls.Add(Me.txt_Beruf)
        Me.Panel4.Controls.Add(Me.but_eMail)
        Me.Panel4.Controls.Add(Me.com_Staatsangeh)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.txt_sonstiges)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.txt_Vorname)
        Me.Panel4.Controls.Add(Me.txt_EMail)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.com_Gueterstand)
        Me.Panel4.Controls.Add(Me.txt_Telefon)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.LabelAlter)
        Me.Panel4.Controls.Add(Me.com_FamStand)
        Me.Panel4.Controls.Add(Me.txtdGebdat)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.radJFrau)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.radJMann)
        Me.Panel4.Controls.Add(Me.com_Land)
        Me.Panel4.Controls.Add(Me.txt_Name)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.txtbAnzKinder)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.com_Berufsart)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(0, 42)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(727, 507)
        Me.Panel4.TabIndex = 217
        '
        'Form_Person
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 591)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(734, 560)
        Me.Name = "Form_Person"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Persönliche Daten"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents txtdGebdat As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtbAnzKinder As System.Windows.Forms.TextBox
    Friend WithEvents com_Berufsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents com_FamStand As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents com_Gueterstand As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents txt_Beruf As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtdBeschaeftigtSeit As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt_Arbeitgeber As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txt_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents com_Staatsangeh As System.Windows.Forms.ComboBox
    Friend WithEvents txtpKirchensteuersatz As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtwBruttoJahreseinkommen As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtpSpitzensteuersatz As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents com_Land As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ZASTFrei As System.Windows.Forms.CheckBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtwZuVerstEink As System.Windows.Forms.TextBox
    Friend WithEvents radJMann As System.Windows.Forms.RadioButton
    Friend WithEvents radJFrau As System.Windows.Forms.RadioButton
    Friend WithEvents chk_KiSt As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents labelWer As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents com_PartnerArt As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelAlter As System.Windows.Forms.Label
    Friend WithEvents txt_Kategorie As System.Windows.Forms.TextBox
    Friend WithEvents LabelBetreuer As System.Windows.Forms.Label
    Friend WithEvents txt_Telefon As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_EMail As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_sonstiges As System.Windows.Forms.TextBox
    Friend WithEvents but_eMail As System.Windows.Forms.Button
    Friend WithEvents com_Titel As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFax As System.Windows.Forms.Label
    Friend WithEvents txt_Fax As System.Windows.Forms.TextBox
    Friend WithEvents txt_Zusatz As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents But_NameUebernehmen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents But_Briefadresse1 As System.Windows.Forms.Button
    Friend WithEvents chk_AdresseWiePers1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Kunde As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ComgBetreuer As System.Windows.Forms.ComboBox
    Friend WithEvents LabelKategorie As System.Windows.Forms.Label

End Class
