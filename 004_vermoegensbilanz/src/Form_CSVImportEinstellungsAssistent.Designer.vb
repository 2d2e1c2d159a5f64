<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_CSVImportEinstellungsAssistent
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_CSVImportEinstellungsAssistent))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LabelPfadCSV = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.rad_txtkein = New System.Windows.Forms.RadioButton
        Me.rad_txt2 = New System.Windows.Forms.RadioButton
        Me.rad_txt1 = New System.Windows.Forms.RadioButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.rad_Semicolon = New System.Windows.Forms.RadioButton
        Me.rad_Komma = New System.Windows.Forms.RadioButton
        Me.rad_Tab = New System.Windows.Forms.RadioButton
        Me.rad_sonstiges = New System.Windows.Forms.RadioButton
        Me.txt_sonstiges = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelCSVText = New System.Windows.Forms.Label
        Me.Com_Encoding = New System.Windows.Forms.ComboBox
        Me.but_weiter1 = New System.Windows.Forms.Button
        Me.ListViewCSV = New System.Windows.Forms.ListView
        Me.numiAbZeile = New System.Windows.Forms.NumericUpDown
        Me.chk_FeldbezIn1Zeile = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.but_Dateiwahl = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.but_zurueck2 = New System.Windows.Forms.Button
        Me.but_weiter2 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rad_dezTrennPunkt = New System.Windows.Forms.RadioButton
        Me.rad_DezTrennKomma = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.but_Zuordnen = New System.Windows.Forms.Button
        Me.LiV_DB = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderMuss = New System.Windows.Forms.ColumnHeader("(Keine)")
        Me.ColumnHeaderFeld = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderZugeordnet = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderDSNr = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.but_ZuordnungLoeschen = New System.Windows.Forms.Button
        Me.LiV_CSV = New System.Windows.Forms.ListView
        Me.ColumnHeaderCSVFeld = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderInhalt = New System.Windows.Forms.ColumnHeader
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.but_fertigstellen = New System.Windows.Forms.Button
        Me.txt_UserKW = New System.Windows.Forms.TextBox
        Me.txt_URL = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.but_zurueck3 = New System.Windows.Forms.Button
        Me.but_ImportVerzeichnis = New System.Windows.Forms.Button
        Me.but_ImportDateiName = New System.Windows.Forms.Button
        Me.txt_ImportVerzeichnis = New System.Windows.Forms.TextBox
        Me.txt_Importdateiname = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.numiAbZeile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(844, 483)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.LabelPfadCSV)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.LabelCSVText)
        Me.TabPage1.Controls.Add(Me.Com_Encoding)
        Me.TabPage1.Controls.Add(Me.but_weiter1)
        Me.TabPage1.Controls.Add(Me.ListViewCSV)
        Me.TabPage1.Controls.Add(Me.numiAbZeile)
        Me.TabPage1.Controls.Add(Me.chk_FeldbezIn1Zeile)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.but_Dateiwahl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(836, 457)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'LabelPfadCSV
        '
        Me.LabelPfadCSV.BackColor = System.Drawing.Color.White
        Me.LabelPfadCSV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelPfadCSV.ForeColor = System.Drawing.Color.Gray
        Me.LabelPfadCSV.Location = New System.Drawing.Point(14, 45)
        Me.LabelPfadCSV.Name = "LabelPfadCSV"
        Me.LabelPfadCSV.Size = New System.Drawing.Size(818, 20)
        Me.LabelPfadCSV.TabIndex = 4
        Me.LabelPfadCSV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 271)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 15)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Feldbezeichnung:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(350, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(311, 32)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Stellen Sie die Codierung so ein, dass der Text gut lesbar ist und möglichst auch" & _
            " Umlaute sichtbar sind."
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.rad_txtkein)
        Me.GroupControl2.Controls.Add(Me.rad_txt2)
        Me.GroupControl2.Controls.Add(Me.rad_txt1)
        Me.GroupControl2.Location = New System.Drawing.Point(161, 215)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(125, 25)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "GroupControl2"
        '
        'rad_txtkein
        '
        Me.rad_txtkein.AutoSize = True
        Me.rad_txtkein.Checked = True
        Me.rad_txtkein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_txtkein.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_txtkein.Location = New System.Drawing.Point(5, 3)
        Me.rad_txtkein.Name = "rad_txtkein"
        Me.rad_txtkein.Size = New System.Drawing.Size(48, 19)
        Me.rad_txtkein.TabIndex = 1
        Me.rad_txtkein.TabStop = True
        Me.rad_txtkein.Text = "kein"
        Me.rad_txtkein.UseVisualStyleBackColor = True
        '
        'rad_txt2
        '
        Me.rad_txt2.AutoSize = True
        Me.rad_txt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_txt2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_txt2.Location = New System.Drawing.Point(59, 4)
        Me.rad_txt2.Name = "rad_txt2"
        Me.rad_txt2.Size = New System.Drawing.Size(29, 19)
        Me.rad_txt2.TabIndex = 2
        Me.rad_txt2.Text = """"
        Me.rad_txt2.UseVisualStyleBackColor = True
        '
        'rad_txt1
        '
        Me.rad_txt1.AutoSize = True
        Me.rad_txt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_txt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_txt1.Location = New System.Drawing.Point(94, 4)
        Me.rad_txt1.Name = "rad_txt1"
        Me.rad_txt1.Size = New System.Drawing.Size(27, 19)
        Me.rad_txt1.TabIndex = 0
        Me.rad_txt1.Text = "'"
        Me.rad_txt1.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.rad_Semicolon)
        Me.GroupControl1.Controls.Add(Me.rad_Komma)
        Me.GroupControl1.Controls.Add(Me.rad_Tab)
        Me.GroupControl1.Controls.Add(Me.rad_sonstiges)
        Me.GroupControl1.Controls.Add(Me.txt_sonstiges)
        Me.GroupControl1.Location = New System.Drawing.Point(161, 187)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(357, 25)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "GroupControl1"
        '
        'rad_Semicolon
        '
        Me.rad_Semicolon.AutoSize = True
        Me.rad_Semicolon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Semicolon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Semicolon.Location = New System.Drawing.Point(5, 3)
        Me.rad_Semicolon.Name = "rad_Semicolon"
        Me.rad_Semicolon.Size = New System.Drawing.Size(90, 19)
        Me.rad_Semicolon.TabIndex = 0
        Me.rad_Semicolon.Text = "Semicolon ;"
        Me.rad_Semicolon.UseVisualStyleBackColor = True
        '
        'rad_Komma
        '
        Me.rad_Komma.AutoSize = True
        Me.rad_Komma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Komma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Komma.Location = New System.Drawing.Point(101, 3)
        Me.rad_Komma.Name = "rad_Komma"
        Me.rad_Komma.Size = New System.Drawing.Size(75, 19)
        Me.rad_Komma.TabIndex = 1
        Me.rad_Komma.Text = "Komma ,"
        Me.rad_Komma.UseVisualStyleBackColor = True
        '
        'rad_Tab
        '
        Me.rad_Tab.AutoSize = True
        Me.rad_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Tab.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Tab.Location = New System.Drawing.Point(182, 3)
        Me.rad_Tab.Name = "rad_Tab"
        Me.rad_Tab.Size = New System.Drawing.Size(45, 19)
        Me.rad_Tab.TabIndex = 2
        Me.rad_Tab.Text = "Tab"
        Me.rad_Tab.UseVisualStyleBackColor = True
        '
        'rad_sonstiges
        '
        Me.rad_sonstiges.AutoSize = True
        Me.rad_sonstiges.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_sonstiges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_sonstiges.Location = New System.Drawing.Point(234, 3)
        Me.rad_sonstiges.Name = "rad_sonstiges"
        Me.rad_sonstiges.Size = New System.Drawing.Size(83, 19)
        Me.rad_sonstiges.TabIndex = 3
        Me.rad_sonstiges.Text = "sonstiges:"
        Me.rad_sonstiges.UseVisualStyleBackColor = True
        '
        'txt_sonstiges
        '
        Me.txt_sonstiges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sonstiges.Location = New System.Drawing.Point(319, 2)
        Me.txt_sonstiges.MaxLength = 1
        Me.txt_sonstiges.Name = "txt_sonstiges"
        Me.txt_sonstiges.ReadOnly = True
        Me.txt_sonstiges.Size = New System.Drawing.Size(30, 21)
        Me.txt_sonstiges.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(607, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 15)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Pfad"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(157, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Codierung:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(564, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "2. Spezifikation der CSV-Datei. Bitte stellen Sie diese so ein, dass die Tabelle " & _
            "richtig angezeigt wird."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 15)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "CSV-Datei"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 295)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 15)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Tabellenansicht"
        '
        'LabelCSVText
        '
        Me.LabelCSVText.BackColor = System.Drawing.Color.White
        Me.LabelCSVText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCSVText.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCSVText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCSVText.Location = New System.Drawing.Point(14, 80)
        Me.LabelCSVText.Name = "LabelCSVText"
        Me.LabelCSVText.Padding = New System.Windows.Forms.Padding(3)
        Me.LabelCSVText.Size = New System.Drawing.Size(818, 77)
        Me.LabelCSVText.TabIndex = 27
        '
        'Com_Encoding
        '
        Me.Com_Encoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Encoding.FormattingEnabled = True
        Me.Com_Encoding.Items.AddRange(New Object() {"Windows-Default", "ANSI Latin-1", "ASCII", "UTF-7", "UTF-8", "UTF-16", "UTF-16 Big Endian", "OEM Multilingual Latin 1 (DOS)", "ISO 8859-1 Latin-1", "ISO 8859-15 Latin-9", "ANSI Mitteleuropa"})
        Me.Com_Encoding.Location = New System.Drawing.Point(229, 17)
        Me.Com_Encoding.MaxDropDownItems = 20
        Me.Com_Encoding.Name = "Com_Encoding"
        Me.Com_Encoding.Size = New System.Drawing.Size(115, 21)
        Me.Com_Encoding.TabIndex = 1
        '
        'but_weiter1
        '
        Me.but_weiter1.Location = New System.Drawing.Point(353, 430)
        Me.but_weiter1.Name = "but_weiter1"
        Me.but_weiter1.Size = New System.Drawing.Size(100, 25)
        Me.but_weiter1.TabIndex = 6
        Me.but_weiter1.Text = "weiter >"
        Me.but_weiter1.UseVisualStyleBackColor = True
        '
        'ListViewCSV
        '
        Me.ListViewCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewCSV.GridLines = True
        Me.ListViewCSV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListViewCSV.Location = New System.Drawing.Point(14, 313)
        Me.ListViewCSV.MultiSelect = False
        Me.ListViewCSV.Name = "ListViewCSV"
        Me.ListViewCSV.ShowGroups = False
        Me.ListViewCSV.ShowItemToolTips = True
        Me.ListViewCSV.Size = New System.Drawing.Size(818, 111)
        Me.ListViewCSV.TabIndex = 5
        Me.ListViewCSV.TabStop = False
        Me.ListViewCSV.UseCompatibleStateImageBehavior = False
        Me.ListViewCSV.View = System.Windows.Forms.View.Details
        '
        'numiAbZeile
        '
        Me.numiAbZeile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numiAbZeile.Location = New System.Drawing.Point(161, 243)
        Me.numiAbZeile.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numiAbZeile.Name = "numiAbZeile"
        Me.numiAbZeile.Size = New System.Drawing.Size(60, 21)
        Me.numiAbZeile.TabIndex = 3
        Me.numiAbZeile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numiAbZeile.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chk_FeldbezIn1Zeile
        '
        Me.chk_FeldbezIn1Zeile.AutoSize = True
        Me.chk_FeldbezIn1Zeile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_FeldbezIn1Zeile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_FeldbezIn1Zeile.Location = New System.Drawing.Point(161, 270)
        Me.chk_FeldbezIn1Zeile.Name = "chk_FeldbezIn1Zeile"
        Me.chk_FeldbezIn1Zeile.Size = New System.Drawing.Size(315, 19)
        Me.chk_FeldbezIn1Zeile.TabIndex = 4
        Me.chk_FeldbezIn1Zeile.Text = "In der ersten Zeile befindet sich die Feldbezeichnung"
        Me.chk_FeldbezIn1Zeile.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 245)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 15)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Einlesen ab Zeile "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Texterkennungszeichen"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 15)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Spaltentrennzeichen"
        '
        'but_Dateiwahl
        '
        Me.but_Dateiwahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Dateiwahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Dateiwahl.Location = New System.Drawing.Point(14, 14)
        Me.but_Dateiwahl.Name = "but_Dateiwahl"
        Me.but_Dateiwahl.Size = New System.Drawing.Size(139, 25)
        Me.but_Dateiwahl.TabIndex = 0
        Me.but_Dateiwahl.Text = "1. CSV-Datei wählen"
        Me.but_Dateiwahl.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.but_zurueck2)
        Me.TabPage2.Controls.Add(Me.but_weiter2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.but_Zuordnen)
        Me.TabPage2.Controls.Add(Me.LiV_DB)
        Me.TabPage2.Controls.Add(Me.but_ZuordnungLoeschen)
        Me.TabPage2.Controls.Add(Me.LiV_CSV)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(836, 457)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'but_zurueck2
        '
        Me.but_zurueck2.Location = New System.Drawing.Point(304, 427)
        Me.but_zurueck2.Name = "but_zurueck2"
        Me.but_zurueck2.Size = New System.Drawing.Size(100, 25)
        Me.but_zurueck2.TabIndex = 5
        Me.but_zurueck2.Text = "< zurück"
        Me.but_zurueck2.UseVisualStyleBackColor = True
        '
        'but_weiter2
        '
        Me.but_weiter2.Location = New System.Drawing.Point(410, 427)
        Me.but_weiter2.Name = "but_weiter2"
        Me.but_weiter2.Size = New System.Drawing.Size(100, 25)
        Me.but_weiter2.TabIndex = 4
        Me.but_weiter2.Text = "weiter >"
        Me.but_weiter2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rad_dezTrennPunkt)
        Me.GroupBox1.Controls.Add(Me.rad_DezTrennKomma)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 383)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(827, 38)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Deziamltrennzeichen in Beträgen"
        '
        'rad_dezTrennPunkt
        '
        Me.rad_dezTrennPunkt.AutoSize = True
        Me.rad_dezTrennPunkt.Location = New System.Drawing.Point(214, 16)
        Me.rad_dezTrennPunkt.Name = "rad_dezTrennPunkt"
        Me.rad_dezTrennPunkt.Size = New System.Drawing.Size(59, 17)
        Me.rad_dezTrennPunkt.TabIndex = 1
        Me.rad_dezTrennPunkt.Text = "Punkt ."
        Me.rad_dezTrennPunkt.UseVisualStyleBackColor = True
        '
        'rad_DezTrennKomma
        '
        Me.rad_DezTrennKomma.AutoSize = True
        Me.rad_DezTrennKomma.Checked = True
        Me.rad_DezTrennKomma.Location = New System.Drawing.Point(142, 15)
        Me.rad_DezTrennKomma.Name = "rad_DezTrennKomma"
        Me.rad_DezTrennKomma.Size = New System.Drawing.Size(66, 17)
        Me.rad_DezTrennKomma.TabIndex = 0
        Me.rad_DezTrennKomma.TabStop = True
        Me.rad_DezTrennKomma.Text = "Komma ,"
        Me.rad_DezTrennKomma.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 15)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Dezimaltrennzeichen:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(825, 37)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Markieren Sie in der linken Tabelle das Feld der CSV-Datei und in der rechten Tab" & _
            "elle das entspr. Zielfeld der Datenbank. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Klicken Sie dann auf den" & _
            " Button [zuordnen]."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(409, 18)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Ordnen Sie die Felder der CSV-Datei den Feldern der Zieltabelle zu."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(374, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(182, 15)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Datenbank - Felder (Zieltabelle)"
        '
        'but_Zuordnen
        '
        Me.but_Zuordnen.Image = My.Resources.Resources.add
        Me.but_Zuordnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Zuordnen.Location = New System.Drawing.Point(301, 350)
        Me.but_Zuordnen.Name = "but_Zuordnen"
        Me.but_Zuordnen.Size = New System.Drawing.Size(140, 32)
        Me.but_Zuordnen.TabIndex = 2
        Me.but_Zuordnen.Text = "< zuordnen >"
        Me.but_Zuordnen.UseVisualStyleBackColor = True
        '
        'LiV_DB
        '
        Me.LiV_DB.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeaderMuss, Me.ColumnHeaderFeld, Me.ColumnHeaderZugeordnet, Me.ColumnHeaderDSNr})
        Me.LiV_DB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_DB.Location = New System.Drawing.Point(377, 82)
        Me.LiV_DB.Name = "LiV_DB"
        Me.LiV_DB.Size = New System.Drawing.Size(455, 262)
        Me.LiV_DB.SmallImageList = Me.ImageList1
        Me.LiV_DB.StateImageList = Me.ImageList1
        Me.LiV_DB.TabIndex = 1
        Me.LiV_DB.UseCompatibleStateImageBehavior = False
        Me.LiV_DB.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeaderMuss
        '
        Me.ColumnHeaderMuss.Text = "Mußfeld"
        Me.ColumnHeaderMuss.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeaderFeld
        '
        Me.ColumnHeaderFeld.Text = "Feld"
        Me.ColumnHeaderFeld.Width = 170
        '
        'ColumnHeaderZugeordnet
        '
        Me.ColumnHeaderZugeordnet.Text = "zugeordnetes CSV-Feld"
        Me.ColumnHeaderZugeordnet.Width = 150
        '
        'ColumnHeaderDSNr
        '
        Me.ColumnHeaderDSNr.Text = "DSNr"
        Me.ColumnHeaderDSNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeaderDSNr.Width = 50
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FillRightHSRed.png")
        Me.ImageList1.Images.SetKeyName(1, "tick.png")
        Me.ImageList1.Images.SetKeyName(2, "pfeilrotrechts.png")
        '
        'but_ZuordnungLoeschen
        '
        Me.but_ZuordnungLoeschen.Image = My.Resources.Resources.delete
        Me.but_ZuordnungLoeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ZuordnungLoeschen.Location = New System.Drawing.Point(680, 350)
        Me.but_ZuordnungLoeschen.Name = "but_ZuordnungLoeschen"
        Me.but_ZuordnungLoeschen.Size = New System.Drawing.Size(152, 32)
        Me.but_ZuordnungLoeschen.TabIndex = 3
        Me.but_ZuordnungLoeschen.TabStop = False
        Me.but_ZuordnungLoeschen.Text = "Zuordnung löschen"
        Me.but_ZuordnungLoeschen.UseVisualStyleBackColor = True
        '
        'LiV_CSV
        '
        Me.LiV_CSV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderCSVFeld, Me.ColumnHeaderInhalt})
        Me.LiV_CSV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_CSV.Location = New System.Drawing.Point(6, 82)
        Me.LiV_CSV.Name = "LiV_CSV"
        Me.LiV_CSV.Size = New System.Drawing.Size(366, 262)
        Me.LiV_CSV.TabIndex = 0
        Me.LiV_CSV.UseCompatibleStateImageBehavior = False
        Me.LiV_CSV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderCSVFeld
        '
        Me.ColumnHeaderCSVFeld.Text = "Feld"
        Me.ColumnHeaderCSVFeld.Width = 170
        '
        'ColumnHeaderInhalt
        '
        Me.ColumnHeaderInhalt.Text = "Inhalt"
        Me.ColumnHeaderInhalt.Width = 160
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 15)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "CSV-Datei - Felder"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.but_fertigstellen)
        Me.TabPage3.Controls.Add(Me.txt_UserKW)
        Me.TabPage3.Controls.Add(Me.txt_URL)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.txt_Bezeichnung)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.but_zurueck3)
        Me.TabPage3.Controls.Add(Me.but_ImportVerzeichnis)
        Me.TabPage3.Controls.Add(Me.but_ImportDateiName)
        Me.TabPage3.Controls.Add(Me.txt_ImportVerzeichnis)
        Me.TabPage3.Controls.Add(Me.txt_Importdateiname)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(836, 457)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(19, 319)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(212, 15)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "ggf.  User, Passwort, sonst. Hinweise"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(19, 276)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(492, 15)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "URL, Internetadresse, ggf. nur Eingangsadresse  (wo werden die Daten downgeloadet?" & _
            ")"
        '
        'but_fertigstellen
        '
        Me.but_fertigstellen.Location = New System.Drawing.Point(353, 427)
        Me.but_fertigstellen.Name = "but_fertigstellen"
        Me.but_fertigstellen.Size = New System.Drawing.Size(100, 25)
        Me.but_fertigstellen.TabIndex = 5
        Me.but_fertigstellen.Text = "OK"
        Me.but_fertigstellen.UseVisualStyleBackColor = True
        '
        'txt_UserKW
        '
        Me.txt_UserKW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UserKW.Location = New System.Drawing.Point(22, 337)
        Me.txt_UserKW.MaxLength = 50
        Me.txt_UserKW.Name = "txt_UserKW"
        Me.txt_UserKW.Size = New System.Drawing.Size(602, 21)
        Me.txt_UserKW.TabIndex = 36
        '
        'txt_URL
        '
        Me.txt_URL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_URL.Location = New System.Drawing.Point(22, 294)
        Me.txt_URL.MaxLength = 255
        Me.txt_URL.Name = "txt_URL"
        Me.txt_URL.Size = New System.Drawing.Size(602, 21)
        Me.txt_URL.TabIndex = 35
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(246, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 15)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "(Name der Bank etc.)"
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(22, 41)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(441, 21)
        Me.txt_Bezeichnung.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(19, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(221, 15)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Bezeichnung dieser Importeinstellung"
        '
        'but_zurueck3
        '
        Me.but_zurueck3.Location = New System.Drawing.Point(247, 427)
        Me.but_zurueck3.Name = "but_zurueck3"
        Me.but_zurueck3.Size = New System.Drawing.Size(100, 25)
        Me.but_zurueck3.TabIndex = 6
        Me.but_zurueck3.Text = "< zurück"
        Me.but_zurueck3.UseVisualStyleBackColor = True
        '
        'but_ImportVerzeichnis
        '
        Me.but_ImportVerzeichnis.Location = New System.Drawing.Point(627, 213)
        Me.but_ImportVerzeichnis.Name = "but_ImportVerzeichnis"
        Me.but_ImportVerzeichnis.Size = New System.Drawing.Size(135, 23)
        Me.but_ImportVerzeichnis.TabIndex = 4
        Me.but_ImportVerzeichnis.Text = "Verzeichnis übernehmen"
        Me.but_ImportVerzeichnis.UseVisualStyleBackColor = True
        '
        'but_ImportDateiName
        '
        Me.but_ImportDateiName.Location = New System.Drawing.Point(627, 153)
        Me.but_ImportDateiName.Name = "but_ImportDateiName"
        Me.but_ImportDateiName.Size = New System.Drawing.Size(135, 23)
        Me.but_ImportDateiName.TabIndex = 2
        Me.but_ImportDateiName.Text = "Name setzen"
        Me.but_ImportDateiName.UseVisualStyleBackColor = True
        '
        'txt_ImportVerzeichnis
        '
        Me.txt_ImportVerzeichnis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ImportVerzeichnis.Location = New System.Drawing.Point(22, 215)
        Me.txt_ImportVerzeichnis.Name = "txt_ImportVerzeichnis"
        Me.txt_ImportVerzeichnis.Size = New System.Drawing.Size(602, 21)
        Me.txt_ImportVerzeichnis.TabIndex = 3
        '
        'txt_Importdateiname
        '
        Me.txt_Importdateiname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Importdateiname.Location = New System.Drawing.Point(22, 155)
        Me.txt_Importdateiname.Name = "txt_Importdateiname"
        Me.txt_Importdateiname.Size = New System.Drawing.Size(602, 21)
        Me.txt_Importdateiname.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 197)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(563, 15)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Import aus Verzeichnis: (Bei Import wird die Datei in diesem Verzeichnis gesucht b" & _
            "zw. dieses geöffnet)"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(603, 31)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Wenn die zu importierende Datei immer den gleichen Namen hat, hier den Namen eint" & _
            "ragen / übernehmen (Platzhalter * ? sind möglich):"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(844, 24)
        Me.Panel1.TabIndex = 22
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Location = New System.Drawing.Point(732, 489)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 25)
        Me.but_Abbrechen.TabIndex = 1
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_CSVImportEinstellungsAssistent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(844, 522)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(850, 28)
        Me.Name = "Form_CSVImportEinstellungsAssistent"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assistent zur Ermittlung der Importeinstellungen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.numiAbZeile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelPfadCSV As System.Windows.Forms.Label
    Friend WithEvents but_Dateiwahl As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LiV_DB As System.Windows.Forms.ListView
    Friend WithEvents but_ZuordnungLoeschen As System.Windows.Forms.Button
    Friend WithEvents but_Zuordnen As System.Windows.Forms.Button
    Friend WithEvents LiV_CSV As System.Windows.Forms.ListView
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeaderMuss As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderDSNr As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderFeld As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderZugeordnet As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderCSVFeld As System.Windows.Forms.ColumnHeader
    Friend WithEvents rad_sonstiges As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Tab As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Komma As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Semicolon As System.Windows.Forms.RadioButton
    Friend WithEvents numiAbZeile As System.Windows.Forms.NumericUpDown
    Friend WithEvents chk_FeldbezIn1Zeile As System.Windows.Forms.CheckBox
    Friend WithEvents txt_sonstiges As System.Windows.Forms.TextBox
    Friend WithEvents ListViewCSV As System.Windows.Forms.ListView
    Friend WithEvents but_weiter1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Com_Encoding As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCSVText As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rad_txtkein As System.Windows.Forms.RadioButton
    Friend WithEvents rad_txt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_txt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeaderInhalt As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rad_dezTrennPunkt As System.Windows.Forms.RadioButton
    Friend WithEvents rad_DezTrennKomma As System.Windows.Forms.RadioButton
    Friend WithEvents but_zurueck2 As System.Windows.Forms.Button
    Friend WithEvents but_weiter2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents but_ImportDateiName As System.Windows.Forms.Button
    Friend WithEvents txt_ImportVerzeichnis As System.Windows.Forms.TextBox
    Friend WithEvents txt_Importdateiname As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents but_ImportVerzeichnis As System.Windows.Forms.Button
    Friend WithEvents but_zurueck3 As System.Windows.Forms.Button
    Friend WithEvents but_fertigstellen As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_UserKW As System.Windows.Forms.TextBox
    Friend WithEvents txt_URL As System.Windows.Forms.TextBox
End Class
