<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_CSVImportEinstUmsManuell
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupControl_Einstellungen = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txt_UserKW = New System.Windows.Forms.TextBox
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txt_Url = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Com_Encoding = New System.Windows.Forms.ComboBox
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.Rad_Dec_Punkt = New System.Windows.Forms.RadioButton
        Me.rad_Dec_Komma = New System.Windows.Forms.RadioButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txt_Importdatei = New System.Windows.Forms.TextBox
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txt_Importpfad = New System.Windows.Forms.TextBox
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.numiAbZeile = New System.Windows.Forms.NumericUpDown
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.rad_Semicolon = New System.Windows.Forms.RadioButton
        Me.rad_Komma = New System.Windows.Forms.RadioButton
        Me.rad_Tab = New System.Windows.Forms.RadioButton
        Me.rad_sonstiges = New System.Windows.Forms.RadioButton
        Me.txt_sonstiges = New System.Windows.Forms.TextBox
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.rad_txtkein = New System.Windows.Forms.RadioButton
        Me.rad_txt2 = New System.Windows.Forms.RadioButton
        Me.rad_txt1 = New System.Windows.Forms.RadioButton
        Me.chk_FeldbezIn1Zeile = New System.Windows.Forms.CheckBox
        Me.GroupControl_SpaltenNr = New DevExpress.XtraEditors.GroupControl
        Me.LabelC11 = New DevExpress.XtraEditors.LabelControl
        Me.NumiSonstiges = New System.Windows.Forms.NumericUpDown
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.NumiVorgang = New System.Windows.Forms.NumericUpDown
        Me.LabelC4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelC3 = New DevExpress.XtraEditors.LabelControl
        Me.NumiDatum = New System.Windows.Forms.NumericUpDown
        Me.NumiBetrag = New System.Windows.Forms.NumericUpDown
        Me.LabelC1 = New DevExpress.XtraEditors.LabelControl
        Me.NumiBuchungsdatum = New System.Windows.Forms.NumericUpDown
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.NumiVerwendungszweck = New System.Windows.Forms.NumericUpDown
        Me.LabelC2 = New DevExpress.XtraEditors.LabelControl
        Me.NumiValuta = New System.Windows.Forms.NumericUpDown
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.NumiEmpfaenger = New System.Windows.Forms.NumericUpDown
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.NumiKonto = New System.Windows.Forms.NumericUpDown
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.NumiBLZ = New System.Windows.Forms.NumericUpDown
        Me.LabelC5 = New DevExpress.XtraEditors.LabelControl
        Me.NumiWaehrung = New System.Windows.Forms.NumericUpDown
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.LabelLoeschfrage = New DevExpress.XtraEditors.LabelControl
        Me.but_CSVDateiOeffnen = New System.Windows.Forms.Button
        CType(Me.GroupControl_Einstellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Einstellungen.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.numiAbZeile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl_SpaltenNr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_SpaltenNr.SuspendLayout()
        CType(Me.NumiSonstiges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiVorgang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiBetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiBuchungsdatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiVerwendungszweck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiValuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiEmpfaenger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiKonto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiBLZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumiWaehrung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl_Einstellungen
        '
        Me.GroupControl_Einstellungen.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl9)
        Me.GroupControl_Einstellungen.Controls.Add(Me.txt_UserKW)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl2)
        Me.GroupControl_Einstellungen.Controls.Add(Me.txt_Url)
        Me.GroupControl_Einstellungen.Controls.Add(Me.Label7)
        Me.GroupControl_Einstellungen.Controls.Add(Me.Com_Encoding)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl1)
        Me.GroupControl_Einstellungen.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupControl_Einstellungen.Controls.Add(Me.GroupControl3)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl3)
        Me.GroupControl_Einstellungen.Controls.Add(Me.txt_Importdatei)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl4)
        Me.GroupControl_Einstellungen.Controls.Add(Me.txt_Importpfad)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl5)
        Me.GroupControl_Einstellungen.Controls.Add(Me.numiAbZeile)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl6)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl7)
        Me.GroupControl_Einstellungen.Controls.Add(Me.GroupControl1)
        Me.GroupControl_Einstellungen.Controls.Add(Me.LabelControl8)
        Me.GroupControl_Einstellungen.Controls.Add(Me.GroupControl2)
        Me.GroupControl_Einstellungen.Controls.Add(Me.chk_FeldbezIn1Zeile)
        Me.GroupControl_Einstellungen.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl_Einstellungen.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl_Einstellungen.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl_Einstellungen.Name = "GroupControl_Einstellungen"
        Me.GroupControl_Einstellungen.Size = New System.Drawing.Size(578, 301)
        Me.GroupControl_Einstellungen.TabIndex = 0
        Me.GroupControl_Einstellungen.Text = "Einstellungen"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(5, 80)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(108, 15)
        Me.LabelControl9.TabIndex = 51
        Me.LabelControl9.Text = "ggf. User, Passwort"
        '
        'txt_UserKW
        '
        Me.txt_UserKW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UserKW.Location = New System.Drawing.Point(145, 77)
        Me.txt_UserKW.Name = "txt_UserKW"
        Me.txt_UserKW.Size = New System.Drawing.Size(420, 21)
        Me.txt_UserKW.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(5, 53)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl2.TabIndex = 49
        Me.LabelControl2.Text = "Download-Adresse/URL"
        '
        'txt_Url
        '
        Me.txt_Url.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Url.Location = New System.Drawing.Point(145, 50)
        Me.txt_Url.Name = "txt_Url"
        Me.txt_Url.Size = New System.Drawing.Size(420, 21)
        Me.txt_Url.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(376, 161)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Codierung:"
        '
        'Com_Encoding
        '
        Me.Com_Encoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Encoding.FormattingEnabled = True
        Me.Com_Encoding.Items.AddRange(New Object() {"Windows-Default", "ANSI Latin-1", "ASCII", "UTF-7", "UTF-8", "UTF-16", "UTF-16 Big Endian", "OEM Multilingual Latin 1 (DOS)", "ISO 8859-1 Latin-1", "ISO 8859-15 Latin-9", "ANSI Mitteleuropa"})
        Me.Com_Encoding.Location = New System.Drawing.Point(450, 159)
        Me.Com_Encoding.MaxDropDownItems = 20
        Me.Com_Encoding.Name = "Com_Encoding"
        Me.Com_Encoding.Size = New System.Drawing.Size(115, 21)
        Me.Com_Encoding.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(5, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(110, 15)
        Me.LabelControl1.TabIndex = 45
        Me.LabelControl1.Text = "Import-Bezeichnung"
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(145, 23)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(420, 21)
        Me.txt_Bezeichnung.TabIndex = 0
        '
        'GroupControl3
        '
        Me.GroupControl3.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.GroupControl3.Controls.Add(Me.Rad_Dec_Punkt)
        Me.GroupControl3.Controls.Add(Me.rad_Dec_Komma)
        Me.GroupControl3.Location = New System.Drawing.Point(145, 240)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(129, 23)
        Me.GroupControl3.TabIndex = 9
        '
        'Rad_Dec_Punkt
        '
        Me.Rad_Dec_Punkt.AutoSize = True
        Me.Rad_Dec_Punkt.Location = New System.Drawing.Point(71, 3)
        Me.Rad_Dec_Punkt.Name = "Rad_Dec_Punkt"
        Me.Rad_Dec_Punkt.Size = New System.Drawing.Size(53, 17)
        Me.Rad_Dec_Punkt.TabIndex = 1
        Me.Rad_Dec_Punkt.TabStop = True
        Me.Rad_Dec_Punkt.Text = "Punkt"
        Me.Rad_Dec_Punkt.UseVisualStyleBackColor = True
        '
        'rad_Dec_Komma
        '
        Me.rad_Dec_Komma.AutoSize = True
        Me.rad_Dec_Komma.Checked = True
        Me.rad_Dec_Komma.Location = New System.Drawing.Point(5, 3)
        Me.rad_Dec_Komma.Name = "rad_Dec_Komma"
        Me.rad_Dec_Komma.Size = New System.Drawing.Size(60, 17)
        Me.rad_Dec_Komma.TabIndex = 0
        Me.rad_Dec_Komma.TabStop = True
        Me.rad_Dec_Komma.Text = "Komma"
        Me.rad_Dec_Komma.UseVisualStyleBackColor = True
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(5, 134)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(62, 15)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Importdatei"
        '
        'txt_Importdatei
        '
        Me.txt_Importdatei.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Importdatei.Location = New System.Drawing.Point(145, 131)
        Me.txt_Importdatei.Name = "txt_Importdatei"
        Me.txt_Importdatei.Size = New System.Drawing.Size(420, 21)
        Me.txt_Importdatei.TabIndex = 4
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 15)
        Me.LabelControl4.TabIndex = 21
        Me.LabelControl4.Text = "Importpfad"
        '
        'txt_Importpfad
        '
        Me.txt_Importpfad.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Importpfad.Location = New System.Drawing.Point(145, 104)
        Me.txt_Importpfad.Name = "txt_Importpfad"
        Me.txt_Importpfad.Size = New System.Drawing.Size(420, 21)
        Me.txt_Importpfad.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(5, 189)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(96, 15)
        Me.LabelControl5.TabIndex = 22
        Me.LabelControl5.Text = "Einlesen ab Zeile"
        '
        'numiAbZeile
        '
        Me.numiAbZeile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numiAbZeile.Location = New System.Drawing.Point(145, 187)
        Me.numiAbZeile.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numiAbZeile.Name = "numiAbZeile"
        Me.numiAbZeile.Size = New System.Drawing.Size(42, 21)
        Me.numiAbZeile.TabIndex = 7
        Me.numiAbZeile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numiAbZeile.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(7, 244)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(115, 15)
        Me.LabelControl6.TabIndex = 23
        Me.LabelControl6.Text = "Dezimaltrennzeichen"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(7, 273)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(112, 15)
        Me.LabelControl7.TabIndex = 39
        Me.LabelControl7.Text = "Spaltentrennzeichen"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.rad_Semicolon)
        Me.GroupControl1.Controls.Add(Me.rad_Komma)
        Me.GroupControl1.Controls.Add(Me.rad_Tab)
        Me.GroupControl1.Controls.Add(Me.rad_sonstiges)
        Me.GroupControl1.Controls.Add(Me.txt_sonstiges)
        Me.GroupControl1.Location = New System.Drawing.Point(145, 269)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(329, 24)
        Me.GroupControl1.TabIndex = 10
        Me.GroupControl1.Text = "GroupControl1"
        '
        'rad_Semicolon
        '
        Me.rad_Semicolon.AutoSize = True
        Me.rad_Semicolon.Checked = True
        Me.rad_Semicolon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Semicolon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Semicolon.Location = New System.Drawing.Point(5, 3)
        Me.rad_Semicolon.Name = "rad_Semicolon"
        Me.rad_Semicolon.Size = New System.Drawing.Size(80, 17)
        Me.rad_Semicolon.TabIndex = 0
        Me.rad_Semicolon.TabStop = True
        Me.rad_Semicolon.Text = "Semicolon ;"
        Me.rad_Semicolon.UseVisualStyleBackColor = True
        '
        'rad_Komma
        '
        Me.rad_Komma.AutoSize = True
        Me.rad_Komma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Komma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Komma.Location = New System.Drawing.Point(96, 3)
        Me.rad_Komma.Name = "rad_Komma"
        Me.rad_Komma.Size = New System.Drawing.Size(66, 17)
        Me.rad_Komma.TabIndex = 1
        Me.rad_Komma.Text = "Komma ,"
        Me.rad_Komma.UseVisualStyleBackColor = True
        '
        'rad_Tab
        '
        Me.rad_Tab.AutoSize = True
        Me.rad_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Tab.Location = New System.Drawing.Point(172, 3)
        Me.rad_Tab.Name = "rad_Tab"
        Me.rad_Tab.Size = New System.Drawing.Size(44, 17)
        Me.rad_Tab.TabIndex = 2
        Me.rad_Tab.Text = "Tab"
        Me.rad_Tab.UseVisualStyleBackColor = True
        '
        'rad_sonstiges
        '
        Me.rad_sonstiges.AutoSize = True
        Me.rad_sonstiges.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_sonstiges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_sonstiges.Location = New System.Drawing.Point(224, 3)
        Me.rad_sonstiges.Name = "rad_sonstiges"
        Me.rad_sonstiges.Size = New System.Drawing.Size(72, 17)
        Me.rad_sonstiges.TabIndex = 3
        Me.rad_sonstiges.Text = "sonstiges:"
        Me.rad_sonstiges.UseVisualStyleBackColor = True
        '
        'txt_sonstiges
        '
        Me.txt_sonstiges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sonstiges.Location = New System.Drawing.Point(296, 2)
        Me.txt_sonstiges.MaxLength = 1
        Me.txt_sonstiges.Name = "txt_sonstiges"
        Me.txt_sonstiges.ReadOnly = True
        Me.txt_sonstiges.Size = New System.Drawing.Size(27, 20)
        Me.txt_sonstiges.TabIndex = 4
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(5, 162)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(130, 15)
        Me.LabelControl8.TabIndex = 40
        Me.LabelControl8.Text = "Texterkennungszeichen"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.rad_txtkein)
        Me.GroupControl2.Controls.Add(Me.rad_txt2)
        Me.GroupControl2.Controls.Add(Me.rad_txt1)
        Me.GroupControl2.Location = New System.Drawing.Point(145, 158)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(131, 23)
        Me.GroupControl2.TabIndex = 5
        Me.GroupControl2.Text = "GroupControl2"
        '
        'rad_txtkein
        '
        Me.rad_txtkein.AutoSize = True
        Me.rad_txtkein.Checked = True
        Me.rad_txtkein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_txtkein.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_txtkein.Location = New System.Drawing.Point(5, 3)
        Me.rad_txtkein.Name = "rad_txtkein"
        Me.rad_txtkein.Size = New System.Drawing.Size(45, 17)
        Me.rad_txtkein.TabIndex = 0
        Me.rad_txtkein.TabStop = True
        Me.rad_txtkein.Text = "kein"
        Me.rad_txtkein.UseVisualStyleBackColor = True
        '
        'rad_txt2
        '
        Me.rad_txt2.AutoSize = True
        Me.rad_txt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_txt2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_txt2.Location = New System.Drawing.Point(59, 3)
        Me.rad_txt2.Name = "rad_txt2"
        Me.rad_txt2.Size = New System.Drawing.Size(29, 19)
        Me.rad_txt2.TabIndex = 1
        Me.rad_txt2.Text = """"
        Me.rad_txt2.UseVisualStyleBackColor = True
        '
        'rad_txt1
        '
        Me.rad_txt1.AutoSize = True
        Me.rad_txt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_txt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_txt1.Location = New System.Drawing.Point(94, 3)
        Me.rad_txt1.Name = "rad_txt1"
        Me.rad_txt1.Size = New System.Drawing.Size(27, 19)
        Me.rad_txt1.TabIndex = 2
        Me.rad_txt1.Text = "'"
        Me.rad_txt1.UseVisualStyleBackColor = True
        '
        'chk_FeldbezIn1Zeile
        '
        Me.chk_FeldbezIn1Zeile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_FeldbezIn1Zeile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_FeldbezIn1Zeile.Location = New System.Drawing.Point(145, 214)
        Me.chk_FeldbezIn1Zeile.Name = "chk_FeldbezIn1Zeile"
        Me.chk_FeldbezIn1Zeile.Size = New System.Drawing.Size(363, 20)
        Me.chk_FeldbezIn1Zeile.TabIndex = 8
        Me.chk_FeldbezIn1Zeile.Text = "In der ersten Zeile befindet sich die Feldbezeichnung"
        Me.chk_FeldbezIn1Zeile.UseVisualStyleBackColor = True
        '
        'GroupControl_SpaltenNr
        '
        Me.GroupControl_SpaltenNr.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelC11)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiSonstiges)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelControl18)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiVorgang)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelC4)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelC3)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiDatum)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiBetrag)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelC1)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiBuchungsdatum)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelControl11)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiVerwendungszweck)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelC2)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiValuta)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelControl14)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiEmpfaenger)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelControl15)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiKonto)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelControl16)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiBLZ)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.LabelC5)
        Me.GroupControl_SpaltenNr.Controls.Add(Me.NumiWaehrung)
        Me.GroupControl_SpaltenNr.Location = New System.Drawing.Point(5, 312)
        Me.GroupControl_SpaltenNr.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl_SpaltenNr.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl_SpaltenNr.Name = "GroupControl_SpaltenNr"
        Me.GroupControl_SpaltenNr.Size = New System.Drawing.Size(578, 163)
        Me.GroupControl_SpaltenNr.TabIndex = 1
        Me.GroupControl_SpaltenNr.Text = "Spalten-Nummer  in CSV-Datei"
        '
        'LabelC11
        '
        Me.LabelC11.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC11.Appearance.Options.UseFont = True
        Me.LabelC11.Location = New System.Drawing.Point(441, 28)
        Me.LabelC11.Name = "LabelC11"
        Me.LabelC11.Size = New System.Drawing.Size(56, 15)
        Me.LabelC11.TabIndex = 54
        Me.LabelC11.Text = "Sonstiges"
        '
        'NumiSonstiges
        '
        Me.NumiSonstiges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiSonstiges.Location = New System.Drawing.Point(523, 26)
        Me.NumiSonstiges.Name = "NumiSonstiges"
        Me.NumiSonstiges.Size = New System.Drawing.Size(42, 21)
        Me.NumiSonstiges.TabIndex = 10
        Me.NumiSonstiges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(230, 136)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(46, 15)
        Me.LabelControl18.TabIndex = 57
        Me.LabelControl18.Text = "Vorgang"
        '
        'NumiVorgang
        '
        Me.NumiVorgang.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiVorgang.Location = New System.Drawing.Point(369, 134)
        Me.NumiVorgang.Name = "NumiVorgang"
        Me.NumiVorgang.Size = New System.Drawing.Size(42, 21)
        Me.NumiVorgang.TabIndex = 9
        Me.NumiVorgang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelC4
        '
        Me.LabelC4.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC4.Appearance.Options.UseFont = True
        Me.LabelC4.Location = New System.Drawing.Point(6, 107)
        Me.LabelC4.Name = "LabelC4"
        Me.LabelC4.Size = New System.Drawing.Size(36, 15)
        Me.LabelC4.TabIndex = 0
        Me.LabelC4.Text = "Betrag"
        '
        'LabelC3
        '
        Me.LabelC3.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC3.Appearance.Options.UseFont = True
        Me.LabelC3.Location = New System.Drawing.Point(6, 82)
        Me.LabelC3.Name = "LabelC3"
        Me.LabelC3.Size = New System.Drawing.Size(37, 15)
        Me.LabelC3.TabIndex = 53
        Me.LabelC3.Text = "Datum"
        '
        'NumiDatum
        '
        Me.NumiDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiDatum.Location = New System.Drawing.Point(145, 80)
        Me.NumiDatum.Name = "NumiDatum"
        Me.NumiDatum.Size = New System.Drawing.Size(42, 21)
        Me.NumiDatum.TabIndex = 2
        Me.NumiDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumiBetrag
        '
        Me.NumiBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiBetrag.Location = New System.Drawing.Point(145, 107)
        Me.NumiBetrag.Name = "NumiBetrag"
        Me.NumiBetrag.Size = New System.Drawing.Size(42, 21)
        Me.NumiBetrag.TabIndex = 3
        Me.NumiBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelC1
        '
        Me.LabelC1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC1.Appearance.Options.UseFont = True
        Me.LabelC1.Location = New System.Drawing.Point(6, 28)
        Me.LabelC1.Name = "LabelC1"
        Me.LabelC1.Size = New System.Drawing.Size(91, 15)
        Me.LabelC1.TabIndex = 43
        Me.LabelC1.Text = "Buchungsdatum"
        '
        'NumiBuchungsdatum
        '
        Me.NumiBuchungsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiBuchungsdatum.Location = New System.Drawing.Point(145, 26)
        Me.NumiBuchungsdatum.Name = "NumiBuchungsdatum"
        Me.NumiBuchungsdatum.Size = New System.Drawing.Size(42, 21)
        Me.NumiBuchungsdatum.TabIndex = 0
        Me.NumiBuchungsdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(230, 109)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(109, 15)
        Me.LabelControl11.TabIndex = 44
        Me.LabelControl11.Text = "Verwendungszweck"
        '
        'NumiVerwendungszweck
        '
        Me.NumiVerwendungszweck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiVerwendungszweck.Location = New System.Drawing.Point(369, 107)
        Me.NumiVerwendungszweck.Name = "NumiVerwendungszweck"
        Me.NumiVerwendungszweck.Size = New System.Drawing.Size(42, 21)
        Me.NumiVerwendungszweck.TabIndex = 8
        Me.NumiVerwendungszweck.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelC2
        '
        Me.LabelC2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC2.Appearance.Options.UseFont = True
        Me.LabelC2.Location = New System.Drawing.Point(6, 55)
        Me.LabelC2.Name = "LabelC2"
        Me.LabelC2.Size = New System.Drawing.Size(62, 15)
        Me.LabelC2.TabIndex = 46
        Me.LabelC2.Text = "Wert Valuta"
        '
        'NumiValuta
        '
        Me.NumiValuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiValuta.Location = New System.Drawing.Point(145, 53)
        Me.NumiValuta.Name = "NumiValuta"
        Me.NumiValuta.Size = New System.Drawing.Size(42, 21)
        Me.NumiValuta.TabIndex = 1
        Me.NumiValuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(230, 28)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl14.TabIndex = 48
        Me.LabelControl14.Text = "Empfänger Auftraggeber"
        '
        'NumiEmpfaenger
        '
        Me.NumiEmpfaenger.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiEmpfaenger.Location = New System.Drawing.Point(369, 26)
        Me.NumiEmpfaenger.Name = "NumiEmpfaenger"
        Me.NumiEmpfaenger.Size = New System.Drawing.Size(42, 21)
        Me.NumiEmpfaenger.TabIndex = 5
        Me.NumiEmpfaenger.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(230, 56)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(32, 15)
        Me.LabelControl15.TabIndex = 49
        Me.LabelControl15.Text = "Konto"
        '
        'NumiKonto
        '
        Me.NumiKonto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiKonto.Location = New System.Drawing.Point(369, 53)
        Me.NumiKonto.Name = "NumiKonto"
        Me.NumiKonto.Size = New System.Drawing.Size(42, 21)
        Me.NumiKonto.TabIndex = 6
        Me.NumiKonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(230, 82)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(66, 15)
        Me.LabelControl16.TabIndex = 50
        Me.LabelControl16.Text = "Bankleitzahl"
        '
        'NumiBLZ
        '
        Me.NumiBLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiBLZ.Location = New System.Drawing.Point(369, 80)
        Me.NumiBLZ.Name = "NumiBLZ"
        Me.NumiBLZ.Size = New System.Drawing.Size(42, 21)
        Me.NumiBLZ.TabIndex = 7
        Me.NumiBLZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelC5
        '
        Me.LabelC5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC5.Appearance.Options.UseFont = True
        Me.LabelC5.Location = New System.Drawing.Point(6, 136)
        Me.LabelC5.Name = "LabelC5"
        Me.LabelC5.Size = New System.Drawing.Size(50, 15)
        Me.LabelC5.TabIndex = 51
        Me.LabelC5.Text = "Währung"
        '
        'NumiWaehrung
        '
        Me.NumiWaehrung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumiWaehrung.Location = New System.Drawing.Point(145, 134)
        Me.NumiWaehrung.Name = "NumiWaehrung"
        Me.NumiWaehrung.Size = New System.Drawing.Size(42, 21)
        Me.NumiWaehrung.TabIndex = 4
        Me.NumiWaehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Location = New System.Drawing.Point(501, 483)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 3
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Location = New System.Drawing.Point(420, 483)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 2
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'LabelLoeschfrage
        '
        Me.LabelLoeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelLoeschfrage.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLoeschfrage.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelLoeschfrage.Appearance.Options.UseFont = True
        Me.LabelLoeschfrage.Appearance.Options.UseForeColor = True
        Me.LabelLoeschfrage.Location = New System.Drawing.Point(300, 487)
        Me.LabelLoeschfrage.Name = "LabelLoeschfrage"
        Me.LabelLoeschfrage.Size = New System.Drawing.Size(100, 15)
        Me.LabelLoeschfrage.TabIndex = 45
        Me.LabelLoeschfrage.Text = "wirklich löschen?"
        Me.LabelLoeschfrage.Visible = False
        '
        'but_CSVDateiOeffnen
        '
        Me.but_CSVDateiOeffnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_CSVDateiOeffnen.Location = New System.Drawing.Point(12, 483)
        Me.but_CSVDateiOeffnen.Name = "but_CSVDateiOeffnen"
        Me.but_CSVDateiOeffnen.Size = New System.Drawing.Size(161, 23)
        Me.but_CSVDateiOeffnen.TabIndex = 4
        Me.but_CSVDateiOeffnen.Text = "CSV-Datei im Editor öffnen"
        Me.but_CSVDateiOeffnen.UseVisualStyleBackColor = True
        '
        'Form_CSVImportEinstUmsManuell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(590, 513)
        Me.Controls.Add(Me.but_CSVDateiOeffnen)
        Me.Controls.Add(Me.LabelLoeschfrage)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.GroupControl_SpaltenNr)
        Me.Controls.Add(Me.GroupControl_Einstellungen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_CSVImportEinstUmsManuell"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CSV-Importeinstellungen Umsätze manuell "
        CType(Me.GroupControl_Einstellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Einstellungen.ResumeLayout(False)
        Me.GroupControl_Einstellungen.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.numiAbZeile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl_SpaltenNr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_SpaltenNr.ResumeLayout(False)
        Me.GroupControl_SpaltenNr.PerformLayout()
        CType(Me.NumiSonstiges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiVorgang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiBetrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiBuchungsdatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiVerwendungszweck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiValuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiEmpfaenger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiKonto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiBLZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumiWaehrung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl_Einstellungen As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Rad_Dec_Punkt As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Dec_Komma As System.Windows.Forms.RadioButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_Importdatei As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_Importpfad As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents numiAbZeile As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rad_Semicolon As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Komma As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Tab As System.Windows.Forms.RadioButton
    Friend WithEvents rad_sonstiges As System.Windows.Forms.RadioButton
    Friend WithEvents txt_sonstiges As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rad_txtkein As System.Windows.Forms.RadioButton
    Friend WithEvents rad_txt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_txt1 As System.Windows.Forms.RadioButton
    Friend WithEvents chk_FeldbezIn1Zeile As System.Windows.Forms.CheckBox
    Friend WithEvents GroupControl_SpaltenNr As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelC4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiBetrag As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelC1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiBuchungsdatum As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiVerwendungszweck As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelC2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiValuta As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiEmpfaenger As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiKonto As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiBLZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelC5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiWaehrung As System.Windows.Forms.NumericUpDown
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents Com_Encoding As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelC3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiDatum As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelC11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiSonstiges As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NumiVorgang As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelLoeschfrage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents but_CSVDateiOeffnen As System.Windows.Forms.Button
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_UserKW As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_Url As System.Windows.Forms.TextBox
End Class
