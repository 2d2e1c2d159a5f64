Partial Class Form_Bundesschatzbrief
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Bundesschatzbrief))
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_speichern = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_Daten = New System.Windows.Forms.TabPage
        Me.lblwZinsbisheuteBruttoTypA = New System.Windows.Forms.Label
        Me.lblwSteuernMaxAktuell = New System.Windows.Forms.Label
        Me.lblwSteuernMax = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.Com_Portfolio = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.comiDepot = New System.Windows.Forms.ComboBox
        Me.but_InfoDepot = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox
        Me.txtwEndwert = New System.Windows.Forms.TextBox
        Me.lbl_WertEnde = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtpRenditeAktuell = New System.Windows.Forms.TextBox
        Me.but_Berechnen = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtdWertdatum = New System.Windows.Forms.TextBox
        Me.txtpEffZins = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.txtwRueckkaufswert = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtdStartdatum = New System.Windows.Forms.TextBox
        Me.txtdZinslaufAb = New System.Windows.Forms.TextBox
        Me.TxtdVertragsende = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtwNominalbetrag = New System.Windows.Forms.TextBox
        Me.txtwStartwert = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.comiArt1 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Txt_ISIN = New System.Windows.Forms.TextBox
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtpZinssatz1 = New System.Windows.Forms.TextBox
        Me.lblZ1 = New System.Windows.Forms.Label
        Me.TxtpZinssatz2 = New System.Windows.Forms.TextBox
        Me.lblz2 = New System.Windows.Forms.Label
        Me.TxtpZinssatz3 = New System.Windows.Forms.TextBox
        Me.LblZ3 = New System.Windows.Forms.Label
        Me.TxtpZinssatz4 = New System.Windows.Forms.TextBox
        Me.lblZ4 = New System.Windows.Forms.Label
        Me.TxtpZinssatz5 = New System.Windows.Forms.TextBox
        Me.LblZ5 = New System.Windows.Forms.Label
        Me.TxtpZinssatz6 = New System.Windows.Forms.TextBox
        Me.LblZ6 = New System.Windows.Forms.Label
        Me.lbl_Z7Proz = New System.Windows.Forms.Label
        Me.TxtpZinssatz7 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblZ7 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.TabPageZPChart = New System.Windows.Forms.TabPage
        Me.PanelDiaZP = New System.Windows.Forms.Panel
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Daten.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPageZPChart.SuspendLayout()
        Me.SuspendLayout()
        'but_zurueck
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(240, 659)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 5
        Me.but_zurueck.Text = "< zurück"
        'but_speichern
        Me.but_speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_speichern.Image = My.Resources.Resources.saveHS
        Me.but_speichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_speichern.Location = New System.Drawing.Point(402, 659)
        Me.but_speichern.Name = "but_speichern"
        Me.but_speichern.Size = New System.Drawing.Size(84, 23)
        Me.but_speichern.TabIndex = 7
        Me.but_speichern.Text = "&Speichern"
        Me.but_speichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_speichern.UseVisualStyleBackColor = True
        'but_weiter
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(321, 659)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 6
        Me.but_weiter.Text = " weiter >"
        'but_ok
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(632, 659)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(83, 23)
        Me.but_ok.TabIndex = 1
        Me.but_ok.Text = "&OK"
        'but_loeschen
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(67, 659)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 4
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        'but_abbrechen
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(721, 659)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(83, 23)
        Me.but_abbrechen.TabIndex = 2
        Me.but_abbrechen.Text = "&Abbrechen"
        'lbl_LoeschFrage
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(500, 659)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 115
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        'TabControl1
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Daten)
        Me.TabControl1.Controls.Add(Me.TabPageZPChart)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(59, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(815, 613)
        Me.TabControl1.TabIndex = 1
        'TabPage_Daten
        Me.TabPage_Daten.AutoScroll = True
        Me.TabPage_Daten.BackColor = System.Drawing.Color.White
        Me.TabPage_Daten.Controls.Add(Me.lblwZinsbisheuteBruttoTypA)
        Me.TabPage_Daten.Controls.Add(Me.lblwSteuernMaxAktuell)
        Me.TabPage_Daten.Controls.Add(Me.lblwSteuernMax)
        Me.TabPage_Daten.Controls.Add(Me.GroupBox2)
        Me.TabPage_Daten.Controls.Add(Me.GroupBox6)
        Me.TabPage_Daten.Controls.Add(Me.GroupBox4)
        Me.TabPage_Daten.Controls.Add(Me.GroupBox3)
        Me.TabPage_Daten.Controls.Add(Me.GroupBox1)
        Me.TabPage_Daten.Controls.Add(Me.GroupBox5)
        Me.TabPage_Daten.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Daten.Name = "TabPage_Daten"
        Me.TabPage_Daten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Daten.Size = New System.Drawing.Size(807, 583)
        Me.TabPage_Daten.TabIndex = 0
        Me.TabPage_Daten.Text = "   Daten   "
        'lblwZinsbisheuteBruttoTypA
        Me.lblwZinsbisheuteBruttoTypA.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwZinsbisheuteBruttoTypA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwZinsbisheuteBruttoTypA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwZinsbisheuteBruttoTypA.Location = New System.Drawing.Point(552, 563)
        Me.lblwZinsbisheuteBruttoTypA.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwZinsbisheuteBruttoTypA.Name = "lblwZinsbisheuteBruttoTypA"
        Me.lblwZinsbisheuteBruttoTypA.Size = New System.Drawing.Size(100, 17)
        Me.lblwZinsbisheuteBruttoTypA.TabIndex = 376
        Me.lblwZinsbisheuteBruttoTypA.Text = "0,00"
        Me.lblwZinsbisheuteBruttoTypA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwZinsbisheuteBruttoTypA.Visible = False
        'lblwSteuernMaxAktuell
        Me.lblwSteuernMaxAktuell.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwSteuernMaxAktuell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwSteuernMaxAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwSteuernMaxAktuell.Location = New System.Drawing.Point(325, 563)
        Me.lblwSteuernMaxAktuell.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwSteuernMaxAktuell.Name = "lblwSteuernMaxAktuell"
        Me.lblwSteuernMaxAktuell.Size = New System.Drawing.Size(100, 17)
        Me.lblwSteuernMaxAktuell.TabIndex = 375
        Me.lblwSteuernMaxAktuell.Text = "0,00"
        Me.lblwSteuernMaxAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwSteuernMaxAktuell.Visible = False
        'lblwSteuernMax
        Me.lblwSteuernMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwSteuernMax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwSteuernMax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwSteuernMax.Location = New System.Drawing.Point(434, 563)
        Me.lblwSteuernMax.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwSteuernMax.Name = "lblwSteuernMax"
        Me.lblwSteuernMax.Size = New System.Drawing.Size(100, 17)
        Me.lblwSteuernMax.TabIndex = 375
        Me.lblwSteuernMax.Text = "0,00"
        Me.lblwSteuernMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwSteuernMax.Visible = False
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.but_VwzDetails)
        Me.GroupBox2.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label70)
        Me.GroupBox2.Controls.Add(Me.comiVerwendung)
        Me.GroupBox2.Controls.Add(Me.Com_Portfolio)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.comiDepot)
        Me.GroupBox2.Controls.Add(Me.but_InfoDepot)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 319)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 137)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Zurodnungen"
        'but_VwzDetails
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(335, 77)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 794
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        'lbl_VerwendungText
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(6, 105)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(379, 17)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(6, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 23)
        Me.Label2.TabIndex = 680
        Me.Label2.Text = "Verwendungszweck"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(6, 23)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(106, 15)
        Me.Label70.TabIndex = 352
        Me.Label70.Text = "verwahrt im Depot"
        'comiVerwendung
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(145, 78)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 23)
        Me.comiVerwendung.TabIndex = 2
        'Com_Portfolio
        Me.Com_Portfolio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Portfolio.FormattingEnabled = True
        Me.Com_Portfolio.Location = New System.Drawing.Point(145, 49)
        Me.Com_Portfolio.MaxLength = 30
        Me.Com_Portfolio.Name = "Com_Portfolio"
        Me.Com_Portfolio.Size = New System.Drawing.Size(204, 23)
        Me.Com_Portfolio.TabIndex = 1
        'Label10
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(6, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 19)
        Me.Label10.TabIndex = 405
        Me.Label10.Text = "Zuordnung zu Portfolio"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'comiDepot
        Me.comiDepot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiDepot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiDepot.FormattingEnabled = True
        Me.comiDepot.Location = New System.Drawing.Point(145, 20)
        Me.comiDepot.Name = "comiDepot"
        Me.comiDepot.Size = New System.Drawing.Size(177, 23)
        Me.comiDepot.TabIndex = 0
        'but_InfoDepot
        Me.but_InfoDepot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoDepot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoDepot.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoDepot.Location = New System.Drawing.Point(328, 20)
        Me.but_InfoDepot.Name = "but_InfoDepot"
        Me.but_InfoDepot.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoDepot.TabIndex = 1
        Me.but_InfoDepot.Text = "i"
        'GroupBox6
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Controls.Add(Me.lbl_KreditSicherheit)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 462)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(400, 88)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        'lbl_KreditSicherheit
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(9, 19)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(381, 57)
        Me.lbl_KreditSicherheit.TabIndex = 0
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.txtwWertAktuell)
        Me.GroupBox4.Controls.Add(Me.txtwEndwert)
        Me.GroupBox4.Controls.Add(Me.lbl_WertEnde)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.txtpRenditeAktuell)
        Me.GroupBox4.Controls.Add(Me.but_Berechnen)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.txtdWertdatum)
        Me.GroupBox4.Controls.Add(Me.txtpEffZins)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtwBetrag)
        Me.GroupBox4.Controls.Add(Me.txtwRueckkaufswert)
        Me.GroupBox4.Location = New System.Drawing.Point(431, 166)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(362, 208)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Aktuell"
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(9, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(213, 21)
        Me.Label17.TabIndex = 267
        Me.Label17.Text = "Rendite   (Gesamtlaufzeit)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label33
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(9, 68)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(220, 21)
        Me.Label33.TabIndex = 307
        Me.Label33.Text = "nächste Zinszahlung"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtwWertAktuell
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.Location = New System.Drawing.Point(122, 177)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.ReadOnly = True
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 6
        Me.txtwWertAktuell.TabStop = False
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwWertAktuell.Visible = False
        'txtwEndwert
        Me.txtwEndwert.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtwEndwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwEndwert.Location = New System.Drawing.Point(235, 116)
        Me.txtwEndwert.Name = "txtwEndwert"
        Me.txtwEndwert.ReadOnly = True
        Me.txtwEndwert.Size = New System.Drawing.Size(100, 21)
        Me.txtwEndwert.TabIndex = 4
        Me.txtwEndwert.TabStop = False
        Me.txtwEndwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lbl_WertEnde
        Me.lbl_WertEnde.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WertEnde.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WertEnde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_WertEnde.Location = New System.Drawing.Point(9, 116)
        Me.lbl_WertEnde.Name = "lbl_WertEnde"
        Me.lbl_WertEnde.Size = New System.Drawing.Size(213, 21)
        Me.lbl_WertEnde.TabIndex = 301
        Me.lbl_WertEnde.Text = "Wert Laufzeitende"
        Me.lbl_WertEnde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(9, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(221, 21)
        Me.Label14.TabIndex = 316
        Me.Label14.Text = "Rückzahlungswert bei vorz. Rückgabe*"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(338, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 21)
        Me.Label15.TabIndex = 328
        Me.Label15.Text = "%"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label25
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(338, 44)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(18, 21)
        Me.Label25.TabIndex = 328
        Me.Label25.Text = "%"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtpRenditeAktuell
        Me.txtpRenditeAktuell.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtpRenditeAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpRenditeAktuell.Location = New System.Drawing.Point(235, 44)
        Me.txtpRenditeAktuell.Name = "txtpRenditeAktuell"
        Me.txtpRenditeAktuell.ReadOnly = True
        Me.txtpRenditeAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtpRenditeAktuell.TabIndex = 1
        Me.txtpRenditeAktuell.TabStop = False
        Me.txtpRenditeAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'but_Berechnen
        Me.but_Berechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Berechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Berechnen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Berechnen.Image = CType(resources.GetObject("but_Berechnen.Image"), System.Drawing.Image)
        Me.but_Berechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Berechnen.Location = New System.Drawing.Point(235, 143)
        Me.but_Berechnen.Name = "but_Berechnen"
        Me.but_Berechnen.Size = New System.Drawing.Size(100, 25)
        Me.but_Berechnen.TabIndex = 5
        Me.but_Berechnen.Text = "   berechnen"
        Me.but_Berechnen.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(9, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(212, 21)
        Me.Label4.TabIndex = 329
        Me.Label4.Text = "Rendite   bis heute"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label4, "Unterstellt, dass Anlage heute incl. Zinsen zurückbezahlt wird.")
        'txtdWertdatum
        Me.txtdWertdatum.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtdWertdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdWertdatum.Location = New System.Drawing.Point(235, 177)
        Me.txtdWertdatum.Name = "txtdWertdatum"
        Me.txtdWertdatum.ReadOnly = True
        Me.txtdWertdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdWertdatum.TabIndex = 7
        Me.txtdWertdatum.TabStop = False
        Me.txtdWertdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdWertdatum.Visible = False
        'txtpEffZins
        Me.txtpEffZins.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtpEffZins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpEffZins.Location = New System.Drawing.Point(235, 20)
        Me.txtpEffZins.Name = "txtpEffZins"
        Me.txtpEffZins.ReadOnly = True
        Me.txtpEffZins.Size = New System.Drawing.Size(100, 21)
        Me.txtpEffZins.TabIndex = 0
        Me.txtpEffZins.TabStop = False
        Me.txtpEffZins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(9, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(213, 21)
        Me.Label12.TabIndex = 327
        Me.Label12.Text = "Neu berechnen nach Erfassung"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtwBetrag
        Me.txtwBetrag.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.Location = New System.Drawing.Point(235, 68)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.ReadOnly = True
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 2
        Me.txtwBetrag.TabStop = False
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtwRueckkaufswert
        Me.txtwRueckkaufswert.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtwRueckkaufswert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRueckkaufswert.Location = New System.Drawing.Point(235, 92)
        Me.txtwRueckkaufswert.Name = "txtwRueckkaufswert"
        Me.txtwRueckkaufswert.ReadOnly = True
        Me.txtwRueckkaufswert.Size = New System.Drawing.Size(100, 21)
        Me.txtwRueckkaufswert.TabIndex = 3
        Me.txtwRueckkaufswert.TabStop = False
        Me.txtwRueckkaufswert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtdStartdatum)
        Me.GroupBox3.Controls.Add(Me.txtdZinslaufAb)
        Me.GroupBox3.Controls.Add(Me.TxtdVertragsende)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtwNominalbetrag)
        Me.GroupBox3.Controls.Add(Me.txtwStartwert)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Location = New System.Drawing.Point(431, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(362, 146)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Kaufdaten"
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 21)
        Me.Label8.TabIndex = 249
        Me.Label8.Text = "Anlagebetrag nominal"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtdStartdatum
        Me.txtdStartdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdStartdatum.Location = New System.Drawing.Point(235, 44)
        Me.txtdStartdatum.Name = "txtdStartdatum"
        Me.txtdStartdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdStartdatum.TabIndex = 1
        Me.txtdStartdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtdZinslaufAb
        Me.txtdZinslaufAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdZinslaufAb.Location = New System.Drawing.Point(235, 68)
        Me.txtdZinslaufAb.Name = "txtdZinslaufAb"
        Me.txtdZinslaufAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdZinslaufAb.TabIndex = 2
        Me.txtdZinslaufAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtdVertragsende
        Me.TxtdVertragsende.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdVertragsende.Location = New System.Drawing.Point(235, 116)
        Me.TxtdVertragsende.Name = "TxtdVertragsende"
        Me.TxtdVertragsende.ReadOnly = True
        Me.TxtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.TxtdVertragsende.TabIndex = 4
        Me.TxtdVertragsende.TabStop = False
        Me.TxtdVertragsende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 21)
        Me.Label3.TabIndex = 250
        Me.Label3.Text = "Abrechnungsdatum"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label3, "effektiver Kauftag zu dem die Bank abrechnet")
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 21)
        Me.Label6.TabIndex = 251
        Me.Label6.Text = "Zinslauf ab"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 21)
        Me.Label7.TabIndex = 252
        Me.Label7.Text = "Fällig am"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtwNominalbetrag
        Me.txtwNominalbetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwNominalbetrag.Location = New System.Drawing.Point(235, 20)
        Me.txtwNominalbetrag.Name = "txtwNominalbetrag"
        Me.txtwNominalbetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwNominalbetrag.TabIndex = 0
        Me.txtwNominalbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtwStartwert
        Me.txtwStartwert.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtwStartwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStartwert.Location = New System.Drawing.Point(235, 92)
        Me.txtwStartwert.Name = "txtwStartwert"
        Me.txtwStartwert.ReadOnly = True
        Me.txtwStartwert.Size = New System.Drawing.Size(100, 21)
        Me.txtwStartwert.TabIndex = 3
        Me.txtwStartwert.TabStop = False
        Me.txtwStartwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtwStartwert, "Anlagebetrag plus Stückzinsen")
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(6, 92)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(135, 21)
        Me.Label29.TabIndex = 299
        Me.Label29.Text = "Abrechnungsbetrag ca."
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label29, "Anlagebetrag plus Stückzinsen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "von ""Zinslauf ab "" " & _
                " bis  """ & "Abrechnungsdatum""")
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.comiArt1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Txt_ISIN)
        Me.GroupBox1.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TxtpZinssatz1)
        Me.GroupBox1.Controls.Add(Me.lblZ1)
        Me.GroupBox1.Controls.Add(Me.TxtpZinssatz2)
        Me.GroupBox1.Controls.Add(Me.lblz2)
        Me.GroupBox1.Controls.Add(Me.TxtpZinssatz3)
        Me.GroupBox1.Controls.Add(Me.LblZ3)
        Me.GroupBox1.Controls.Add(Me.TxtpZinssatz4)
        Me.GroupBox1.Controls.Add(Me.lblZ4)
        Me.GroupBox1.Controls.Add(Me.TxtpZinssatz5)
        Me.GroupBox1.Controls.Add(Me.LblZ5)
        Me.GroupBox1.Controls.Add(Me.TxtpZinssatz6)
        Me.GroupBox1.Controls.Add(Me.LblZ6)
        Me.GroupBox1.Controls.Add(Me.lbl_Z7Proz)
        Me.GroupBox1.Controls.Add(Me.TxtpZinssatz7)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lblZ7)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 303)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Wertpapier"
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(6, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(132, 23)
        Me.Label13.TabIndex = 313
        Me.Label13.Text = "Emittent"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label13, "Anleiheschuldner")
        'comiArt1
        Me.comiArt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt1.FormattingEnabled = True
        Me.comiArt1.Location = New System.Drawing.Point(145, 44)
        Me.comiArt1.Name = "comiArt1"
        Me.comiArt1.Size = New System.Drawing.Size(120, 23)
        Me.comiArt1.TabIndex = 1
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 21)
        Me.Label5.TabIndex = 244
        Me.Label5.Text = "Typ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_ISIN
        Me.Txt_ISIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_ISIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ISIN.Location = New System.Drawing.Point(145, 94)
        Me.Txt_ISIN.Name = "Txt_ISIN"
        Me.Txt_ISIN.Size = New System.Drawing.Size(100, 21)
        Me.Txt_ISIN.TabIndex = 3
        'txt_Bezeichnung
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(145, 70)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(240, 21)
        Me.txt_Bezeichnung.TabIndex = 2
        Me.txt_Bezeichnung.Text = "Bundesschatzbrief Typ"
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 23)
        Me.Label9.TabIndex = 264
        Me.Label9.Text = "ISIN"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 23)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "Bezeichnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl_Vertragspartner
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(145, 21)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(240, 21)
        Me.lbl_Vertragspartner.TabIndex = 0
        Me.lbl_Vertragspartner.Text = "Bundesrepublik Deutschland"
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 21)
        Me.Label11.TabIndex = 267
        Me.Label11.Text = "Zinssätze"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtpZinssatz1
        Me.TxtpZinssatz1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz1.Location = New System.Drawing.Point(145, 129)
        Me.TxtpZinssatz1.Name = "TxtpZinssatz1"
        Me.TxtpZinssatz1.Size = New System.Drawing.Size(56, 21)
        Me.TxtpZinssatz1.TabIndex = 4
        Me.TxtpZinssatz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblZ1
        Me.lblZ1.BackColor = System.Drawing.Color.Transparent
        Me.lblZ1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZ1.Location = New System.Drawing.Point(95, 129)
        Me.lblZ1.Name = "lblZ1"
        Me.lblZ1.Size = New System.Drawing.Size(48, 21)
        Me.lblZ1.TabIndex = 266
        Me.lblZ1.Text = "1. Jahr"
        Me.lblZ1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtpZinssatz2
        Me.TxtpZinssatz2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz2.Location = New System.Drawing.Point(145, 153)
        Me.TxtpZinssatz2.Name = "TxtpZinssatz2"
        Me.TxtpZinssatz2.Size = New System.Drawing.Size(56, 21)
        Me.TxtpZinssatz2.TabIndex = 5
        Me.TxtpZinssatz2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblz2
        Me.lblz2.BackColor = System.Drawing.Color.Transparent
        Me.lblz2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblz2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblz2.Location = New System.Drawing.Point(95, 153)
        Me.lblz2.Name = "lblz2"
        Me.lblz2.Size = New System.Drawing.Size(48, 21)
        Me.lblz2.TabIndex = 273
        Me.lblz2.Text = "2. Jahr"
        Me.lblz2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtpZinssatz3
        Me.TxtpZinssatz3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz3.Location = New System.Drawing.Point(145, 177)
        Me.TxtpZinssatz3.Name = "TxtpZinssatz3"
        Me.TxtpZinssatz3.Size = New System.Drawing.Size(56, 21)
        Me.TxtpZinssatz3.TabIndex = 6
        Me.TxtpZinssatz3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LblZ3
        Me.LblZ3.BackColor = System.Drawing.Color.Transparent
        Me.LblZ3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZ3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblZ3.Location = New System.Drawing.Point(95, 177)
        Me.LblZ3.Name = "LblZ3"
        Me.LblZ3.Size = New System.Drawing.Size(48, 21)
        Me.LblZ3.TabIndex = 275
        Me.LblZ3.Text = "3. Jahr"
        Me.LblZ3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtpZinssatz4
        Me.TxtpZinssatz4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz4.Location = New System.Drawing.Point(145, 201)
        Me.TxtpZinssatz4.Name = "TxtpZinssatz4"
        Me.TxtpZinssatz4.Size = New System.Drawing.Size(56, 21)
        Me.TxtpZinssatz4.TabIndex = 7
        Me.TxtpZinssatz4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblZ4
        Me.lblZ4.BackColor = System.Drawing.Color.Transparent
        Me.lblZ4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZ4.Location = New System.Drawing.Point(95, 201)
        Me.lblZ4.Name = "lblZ4"
        Me.lblZ4.Size = New System.Drawing.Size(48, 21)
        Me.lblZ4.TabIndex = 277
        Me.lblZ4.Text = "4. Jahr"
        Me.lblZ4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtpZinssatz5
        Me.TxtpZinssatz5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz5.Location = New System.Drawing.Point(145, 225)
        Me.TxtpZinssatz5.Name = "TxtpZinssatz5"
        Me.TxtpZinssatz5.Size = New System.Drawing.Size(56, 21)
        Me.TxtpZinssatz5.TabIndex = 8
        Me.TxtpZinssatz5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LblZ5
        Me.LblZ5.BackColor = System.Drawing.Color.Transparent
        Me.LblZ5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZ5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblZ5.Location = New System.Drawing.Point(95, 225)
        Me.LblZ5.Name = "LblZ5"
        Me.LblZ5.Size = New System.Drawing.Size(48, 21)
        Me.LblZ5.TabIndex = 279
        Me.LblZ5.Text = "5. Jahr"
        Me.LblZ5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtpZinssatz6
        Me.TxtpZinssatz6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz6.Location = New System.Drawing.Point(145, 249)
        Me.TxtpZinssatz6.Name = "TxtpZinssatz6"
        Me.TxtpZinssatz6.Size = New System.Drawing.Size(56, 21)
        Me.TxtpZinssatz6.TabIndex = 9
        Me.TxtpZinssatz6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LblZ6
        Me.LblZ6.BackColor = System.Drawing.Color.Transparent
        Me.LblZ6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZ6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblZ6.Location = New System.Drawing.Point(95, 249)
        Me.LblZ6.Name = "LblZ6"
        Me.LblZ6.Size = New System.Drawing.Size(48, 21)
        Me.LblZ6.TabIndex = 281
        Me.LblZ6.Text = "6. Jahr"
        Me.LblZ6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl_Z7Proz
        Me.lbl_Z7Proz.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Z7Proz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Z7Proz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Z7Proz.Location = New System.Drawing.Point(204, 273)
        Me.lbl_Z7Proz.Name = "lbl_Z7Proz"
        Me.lbl_Z7Proz.Size = New System.Drawing.Size(21, 21)
        Me.lbl_Z7Proz.TabIndex = 290
        Me.lbl_Z7Proz.Text = "%"
        Me.lbl_Z7Proz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtpZinssatz7
        Me.TxtpZinssatz7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz7.Location = New System.Drawing.Point(145, 273)
        Me.TxtpZinssatz7.Name = "TxtpZinssatz7"
        Me.TxtpZinssatz7.Size = New System.Drawing.Size(56, 21)
        Me.TxtpZinssatz7.TabIndex = 10
        Me.TxtpZinssatz7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label24
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(204, 249)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(21, 21)
        Me.Label24.TabIndex = 289
        Me.Label24.Text = "%"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblZ7
        Me.lblZ7.BackColor = System.Drawing.Color.Transparent
        Me.lblZ7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZ7.Location = New System.Drawing.Point(95, 273)
        Me.lblZ7.Name = "lblZ7"
        Me.lblZ7.Size = New System.Drawing.Size(48, 21)
        Me.lblZ7.TabIndex = 283
        Me.lblZ7.Text = "7. Jahr"
        Me.lblZ7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(204, 225)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 21)
        Me.Label23.TabIndex = 288
        Me.Label23.Text = "%"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(204, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 21)
        Me.Label19.TabIndex = 284
        Me.Label19.Text = "%"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(204, 201)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 21)
        Me.Label22.TabIndex = 287
        Me.Label22.Text = "%"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(204, 153)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 21)
        Me.Label20.TabIndex = 285
        Me.Label20.Text = "%"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(204, 177)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 21)
        Me.Label21.TabIndex = 286
        Me.Label21.Text = "%"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'GroupBox5
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.txt_Memo)
        Me.GroupBox5.Location = New System.Drawing.Point(431, 385)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(362, 165)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Bemerkungen"
        'txt_Memo
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(3, 16)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(356, 146)
        Me.txt_Memo.TabIndex = 0
        'TabPageZPChart
        Me.TabPageZPChart.Controls.Add(Me.PanelDiaZP)
        Me.TabPageZPChart.Location = New System.Drawing.Point(4, 26)
        Me.TabPageZPChart.Name = "TabPageZPChart"
        Me.TabPageZPChart.Size = New System.Drawing.Size(807, 583)
        Me.TabPageZPChart.TabIndex = 6
        Me.TabPageZPChart.Text = "Diagramm / Zahlungsplan"
        Me.TabPageZPChart.UseVisualStyleBackColor = True
        'PanelDiaZP
        Me.PanelDiaZP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDiaZP.Location = New System.Drawing.Point(0, 0)
        Me.PanelDiaZP.Name = "PanelDiaZP"
        Me.PanelDiaZP.Size = New System.Drawing.Size(807, 583)
        Me.PanelDiaZP.TabIndex = 1
        'TabPageDokumente
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Size = New System.Drawing.Size(807, 583)
        Me.TabPageDokumente.TabIndex = 4
        Me.TabPageDokumente.Text = "Dokumente"
        'TabPageInformationen
        Me.TabPageInformationen.BackColor = System.Drawing.Color.White
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(807, 583)
        Me.TabPageInformationen.TabIndex = 5
        Me.TabPageInformationen.Text = "@ Informationen"
        'chk_KontoAufgeloest
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.White
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(597, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(219, 30)
        Me.chk_KontoAufgeloest.TabIndex = 374
        Me.chk_KontoAufgeloest.Text = "wegen Fälligkeit ausgebucht"
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        'lbl_Uebs
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(816, 30)
        Me.lbl_Uebs.TabIndex = 0
        Me.lbl_Uebs.Text = " Bundesschatzbrief"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'but_Hilfe
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(7, 659)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(54, 23)
        Me.but_Hilfe.TabIndex = 3
        Me.but_Hilfe.Text = "  &Hilfe"
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'HelpProvider1
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        'but_KontoAufloesen
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(146, 659)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(69, 22)
        Me.but_KontoAufloesen.TabIndex = 412
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Ausbuchen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        'Form_Bundesschatzbrief
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 692)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_speichern)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "busch.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Bundesschatzbrief"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bundeswertpapiere"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Daten.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPageZPChart.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
