<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Beitraege
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.LabelBetrag = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.txtdBis = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtdAb = New System.Windows.Forms.TextBox
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox
        Me.comiKontoNR = New System.Windows.Forms.ComboBox
        Me.comiZahlungsart = New System.Windows.Forms.ComboBox
        Me.LabelKonto = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtwDynStartBetrag = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtdDynStart = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.comiDynIntervall = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtpDynProz = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.LabelRate = New System.Windows.Forms.Label
        Me.chk_Dyn = New System.Windows.Forms.CheckBox
        Me.Panel_Dyn = New System.Windows.Forms.Panel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label13 = New System.Windows.Forms.Label
        Me.but_VertragsbeginnSetzen = New System.Windows.Forms.Button
        Me.but_VertragsendeSetzen = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.comiArt = New System.Windows.Forms.ComboBox
        Me.LabelArtRate = New System.Windows.Forms.Label
        Me.comiAufwandKategorie = New System.Windows.Forms.ComboBox
        Me.txt_AufwandBezeichnung = New System.Windows.Forms.TextBox
        Me.PanelFormSonstiges = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.chk_Einmalzahlung = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtiAnzahl = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Rad_ausschuettend = New System.Windows.Forms.RadioButton
        Me.Rad_thesaurierend = New System.Windows.Forms.RadioButton
        Me.Label_stpflAnt = New System.Windows.Forms.Label
        Me.LabelQuellensteuersatz = New System.Windows.Forms.Label
        Me.txtwSteuerpflAnteil = New System.Windows.Forms.TextBox
        Me.txtpQuellensteuersatz = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.comiErtragArt = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Panel_Dyn.SuspendLayout()
        Me.PanelFormSonstiges.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(0, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(565, 2)
        Me.Label7.TabIndex = 280
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.AutoSize = True
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(264, 105)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Loeschfrage.TabIndex = 15
        Me.lbl_Loeschfrage.Text = "wirklich löschen?"
        Me.lbl_Loeschfrage.Visible = False
        '
        'LabelBetrag
        '
        Me.LabelBetrag.BackColor = System.Drawing.Color.Transparent
        Me.LabelBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelBetrag.Location = New System.Drawing.Point(12, 41)
        Me.LabelBetrag.Name = "LabelBetrag"
        Me.LabelBetrag.Size = New System.Drawing.Size(126, 21)
        Me.LabelBetrag.TabIndex = 275
        Me.LabelBetrag.Text = "Rate, Beitrag"
        Me.LabelBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.Location = New System.Drawing.Point(141, 41)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 2
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdBis
        '
        Me.txtdBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdBis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdBis.Location = New System.Drawing.Point(141, 151)
        Me.txtdBis.Name = "txtdBis"
        Me.txtdBis.Size = New System.Drawing.Size(100, 21)
        Me.txtdBis.TabIndex = 7
        Me.txtdBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(12, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 21)
        Me.Label1.TabIndex = 273
        Me.Label1.Text = "bis inkl. *"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 21)
        Me.Label6.TabIndex = 272
        Me.Label6.Text = "ab"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdAb
        '
        Me.txtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdAb.Location = New System.Drawing.Point(141, 97)
        Me.txtdAb.Name = "txtdAb"
        Me.txtdAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdAb.TabIndex = 4
        Me.txtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(381, 100)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(80, 23)
        Me.but_ok.TabIndex = 4
        Me.but_ok.Text = "&OK"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(467, 100)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(80, 23)
        Me.but_abbrechen.TabIndex = 5
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 23)
        Me.Label11.TabIndex = 282
        Me.Label11.Text = "Intervall"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiIntervallAllMon
        '
        Me.comiIntervallAllMon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(141, 68)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(100, 23)
        Me.comiIntervallAllMon.TabIndex = 3
        '
        'comiKontoNR
        '
        Me.comiKontoNR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiKontoNR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKontoNR.DropDownWidth = 250
        Me.comiKontoNR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKontoNR.Location = New System.Drawing.Point(412, 49)
        Me.comiKontoNR.Name = "comiKontoNR"
        Me.comiKontoNR.Size = New System.Drawing.Size(135, 23)
        Me.comiKontoNR.TabIndex = 3
        '
        'comiZahlungsart
        '
        Me.comiZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiZahlungsart.Location = New System.Drawing.Point(412, 18)
        Me.comiZahlungsart.MaxDropDownItems = 10
        Me.comiZahlungsart.Name = "comiZahlungsart"
        Me.comiZahlungsart.Size = New System.Drawing.Size(135, 23)
        Me.comiZahlungsart.TabIndex = 2
        '
        'LabelKonto
        '
        Me.LabelKonto.BackColor = System.Drawing.SystemColors.Control
        Me.LabelKonto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelKonto.ForeColor = System.Drawing.Color.DimGray
        Me.LabelKonto.Location = New System.Drawing.Point(294, 48)
        Me.LabelKonto.Name = "LabelKonto"
        Me.LabelKonto.Size = New System.Drawing.Size(100, 23)
        Me.LabelKonto.TabIndex = 531
        Me.LabelKonto.Text = "vom Konto Nr."
        Me.LabelKonto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(294, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 23)
        Me.Label40.TabIndex = 530
        Me.Label40.Text = "per Zahlungsart"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwDynStartBetrag
        '
        Me.txtwDynStartBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwDynStartBetrag.Location = New System.Drawing.Point(122, 3)
        Me.txtwDynStartBetrag.Name = "txtwDynStartBetrag"
        Me.txtwDynStartBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwDynStartBetrag.TabIndex = 0
        Me.txtwDynStartBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtwDynStartBetrag, "ursprüngliche Ratenhöhe")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 21)
        Me.Label5.TabIndex = 534
        Me.Label5.Text = "Start-Betrag"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(3, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 21)
        Me.Label8.TabIndex = 536
        Me.Label8.Text = "erste Erhöhung am"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdDynStart
        '
        Me.txtdDynStart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdDynStart.Location = New System.Drawing.Point(122, 57)
        Me.txtdDynStart.Name = "txtdDynStart"
        Me.txtdDynStart.Size = New System.Drawing.Size(100, 21)
        Me.txtdDynStart.TabIndex = 2
        Me.txtdDynStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtdDynStart, "Die Rate wird zum ersten Mal um den angeg. Prozentsatz erhöht am ...")
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 23)
        Me.Label9.TabIndex = 539
        Me.Label9.Text = "Intervall der Erhöhg"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiDynIntervall
        '
        Me.comiDynIntervall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiDynIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiDynIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiDynIntervall.Location = New System.Drawing.Point(122, 84)
        Me.comiDynIntervall.Name = "comiDynIntervall"
        Me.comiDynIntervall.Size = New System.Drawing.Size(100, 23)
        Me.comiDynIntervall.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(3, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 21)
        Me.Label10.TabIndex = 541
        Me.Label10.Text = "Erhöhung um "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpDynProz
        '
        Me.txtpDynProz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpDynProz.Location = New System.Drawing.Point(122, 30)
        Me.txtpDynProz.Name = "txtpDynProz"
        Me.txtpDynProz.Size = New System.Drawing.Size(100, 21)
        Me.txtpDynProz.TabIndex = 1
        Me.txtpDynProz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(223, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 21)
        Me.Label12.TabIndex = 542
        Me.Label12.Text = "%"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRate
        '
        Me.LabelRate.BackColor = System.Drawing.Color.Transparent
        Me.LabelRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRate.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelRate.Location = New System.Drawing.Point(12, 12)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.Size = New System.Drawing.Size(125, 21)
        Me.LabelRate.TabIndex = 543
        Me.LabelRate.Text = "Rate"
        Me.LabelRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_Dyn
        '
        Me.chk_Dyn.AutoSize = True
        Me.chk_Dyn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Dyn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dyn.ForeColor = System.Drawing.Color.Black
        Me.chk_Dyn.Location = New System.Drawing.Point(299, 12)
        Me.chk_Dyn.Name = "chk_Dyn"
        Me.chk_Dyn.Size = New System.Drawing.Size(126, 19)
        Me.chk_Dyn.TabIndex = 1
        Me.chk_Dyn.Text = "dynamisierte Rate"
        Me.chk_Dyn.UseVisualStyleBackColor = True
        '
        'Panel_Dyn
        '
        Me.Panel_Dyn.Controls.Add(Me.LinkLabel2)
        Me.Panel_Dyn.Controls.Add(Me.txtdDynStart)
        Me.Panel_Dyn.Controls.Add(Me.Label5)
        Me.Panel_Dyn.Controls.Add(Me.txtwDynStartBetrag)
        Me.Panel_Dyn.Controls.Add(Me.Label8)
        Me.Panel_Dyn.Controls.Add(Me.comiDynIntervall)
        Me.Panel_Dyn.Controls.Add(Me.Label12)
        Me.Panel_Dyn.Controls.Add(Me.Label9)
        Me.Panel_Dyn.Controls.Add(Me.Label10)
        Me.Panel_Dyn.Controls.Add(Me.txtpDynProz)
        Me.Panel_Dyn.Location = New System.Drawing.Point(293, 38)
        Me.Panel_Dyn.Name = "Panel_Dyn"
        Me.Panel_Dyn.Size = New System.Drawing.Size(265, 109)
        Me.Panel_Dyn.TabIndex = 14
        Me.Panel_Dyn.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(223, 61)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(22, 13)
        Me.LinkLabel2.TabIndex = 546
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "<< "
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "1 Jahr nach erstem Beitrag setzen")
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(2, -1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 23)
        Me.Label13.TabIndex = 550
        Me.Label13.Text = "Bezeichnung"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label13, "Bezeichnung in der Einn./Ausg.Übersicht")
        '
        'but_VertragsbeginnSetzen
        '
        Me.but_VertragsbeginnSetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_VertragsbeginnSetzen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VertragsbeginnSetzen.FlatAppearance.BorderSize = 0
        Me.but_VertragsbeginnSetzen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_VertragsbeginnSetzen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VertragsbeginnSetzen.ForeColor = System.Drawing.Color.Gray
        Me.but_VertragsbeginnSetzen.Location = New System.Drawing.Point(242, 97)
        Me.but_VertragsbeginnSetzen.Name = "but_VertragsbeginnSetzen"
        Me.but_VertragsbeginnSetzen.Size = New System.Drawing.Size(37, 20)
        Me.but_VertragsbeginnSetzen.TabIndex = 5
        Me.but_VertragsbeginnSetzen.Text = "◄ VB"
        Me.ToolTip1.SetToolTip(Me.but_VertragsbeginnSetzen, "Vertragsbeginn setzen")
        '
        'but_VertragsendeSetzen
        '
        Me.but_VertragsendeSetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_VertragsendeSetzen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VertragsendeSetzen.FlatAppearance.BorderSize = 0
        Me.but_VertragsendeSetzen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_VertragsendeSetzen.ForeColor = System.Drawing.Color.Gray
        Me.but_VertragsendeSetzen.Location = New System.Drawing.Point(242, 151)
        Me.but_VertragsendeSetzen.Name = "but_VertragsendeSetzen"
        Me.but_VertragsendeSetzen.Size = New System.Drawing.Size(37, 20)
        Me.but_VertragsendeSetzen.TabIndex = 8
        Me.but_VertragsendeSetzen.Text = "◄ VE"
        Me.ToolTip1.SetToolTip(Me.but_VertragsendeSetzen, "Vertragsende setzen")
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(0, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(568, 2)
        Me.Label4.TabIndex = 544
        '
        'comiArt
        '
        Me.comiArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt.DropDownWidth = 250
        Me.comiArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiArt.Location = New System.Drawing.Point(14, 49)
        Me.comiArt.Name = "comiArt"
        Me.comiArt.Size = New System.Drawing.Size(256, 23)
        Me.comiArt.TabIndex = 1
        '
        'LabelArtRate
        '
        Me.LabelArtRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArtRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelArtRate.Location = New System.Drawing.Point(11, 21)
        Me.LabelArtRate.Name = "LabelArtRate"
        Me.LabelArtRate.Size = New System.Drawing.Size(167, 23)
        Me.LabelArtRate.TabIndex = 0
        Me.LabelArtRate.Text = "Art des Beitrages / der Rate"
        Me.LabelArtRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiAufwandKategorie
        '
        Me.comiAufwandKategorie.BackColor = System.Drawing.SystemColors.Window
        Me.comiAufwandKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiAufwandKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiAufwandKategorie.DropDownWidth = 180
        Me.comiAufwandKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiAufwandKategorie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiAufwandKategorie.Location = New System.Drawing.Point(81, 27)
        Me.comiAufwandKategorie.MaxDropDownItems = 30
        Me.comiAufwandKategorie.Name = "comiAufwandKategorie"
        Me.comiAufwandKategorie.Size = New System.Drawing.Size(180, 23)
        Me.comiAufwandKategorie.TabIndex = 1
        '
        'txt_AufwandBezeichnung
        '
        Me.txt_AufwandBezeichnung.BackColor = System.Drawing.SystemColors.Window
        Me.txt_AufwandBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AufwandBezeichnung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AufwandBezeichnung.Location = New System.Drawing.Point(81, 0)
        Me.txt_AufwandBezeichnung.Name = "txt_AufwandBezeichnung"
        Me.txt_AufwandBezeichnung.Size = New System.Drawing.Size(180, 21)
        Me.txt_AufwandBezeichnung.TabIndex = 0
        '
        'PanelFormSonstiges
        '
        Me.PanelFormSonstiges.Controls.Add(Me.comiAufwandKategorie)
        Me.PanelFormSonstiges.Controls.Add(Me.txt_AufwandBezeichnung)
        Me.PanelFormSonstiges.Controls.Add(Me.Label13)
        Me.PanelFormSonstiges.Controls.Add(Me.Label14)
        Me.PanelFormSonstiges.Location = New System.Drawing.Point(8, 146)
        Me.PanelFormSonstiges.Name = "PanelFormSonstiges"
        Me.PanelFormSonstiges.Size = New System.Drawing.Size(264, 57)
        Me.PanelFormSonstiges.TabIndex = 550
        Me.PanelFormSonstiges.Visible = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(2, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 23)
        Me.Label14.TabIndex = 551
        Me.Label14.Text = "Kategorie"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_Einmalzahlung
        '
        Me.chk_Einmalzahlung.AutoSize = True
        Me.chk_Einmalzahlung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Einmalzahlung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Einmalzahlung.ForeColor = System.Drawing.Color.Black
        Me.chk_Einmalzahlung.Location = New System.Drawing.Point(141, 12)
        Me.chk_Einmalzahlung.Name = "chk_Einmalzahlung"
        Me.chk_Einmalzahlung.Size = New System.Drawing.Size(108, 19)
        Me.chk_Einmalzahlung.TabIndex = 0
        Me.chk_Einmalzahlung.Text = "Einmalzahlung"
        Me.chk_Einmalzahlung.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(11, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 19)
        Me.Label15.TabIndex = 553
        Me.Label15.Text = "* kein Eintrag = unbefristet"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtiAnzahl
        '
        Me.txtiAnzahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiAnzahl.Location = New System.Drawing.Point(207, 124)
        Me.txtiAnzahl.Name = "txtiAnzahl"
        Me.txtiAnzahl.Size = New System.Drawing.Size(34, 21)
        Me.txtiAnzahl.TabIndex = 6
        Me.txtiAnzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(12, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 21)
        Me.Label2.TabIndex = 555
        Me.Label2.Text = "Anzahl Beiträge*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rad_ausschuettend
        '
        Me.Rad_ausschuettend.AutoSize = True
        Me.Rad_ausschuettend.Checked = True
        Me.Rad_ausschuettend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ausschuettend.Location = New System.Drawing.Point(155, 179)
        Me.Rad_ausschuettend.Name = "Rad_ausschuettend"
        Me.Rad_ausschuettend.Size = New System.Drawing.Size(89, 17)
        Me.Rad_ausschuettend.TabIndex = 9
        Me.Rad_ausschuettend.TabStop = True
        Me.Rad_ausschuettend.Text = "ausschüttend"
        Me.Rad_ausschuettend.UseVisualStyleBackColor = True
        Me.Rad_ausschuettend.Visible = False
        '
        'Rad_thesaurierend
        '
        Me.Rad_thesaurierend.AutoSize = True
        Me.Rad_thesaurierend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_thesaurierend.Location = New System.Drawing.Point(155, 198)
        Me.Rad_thesaurierend.Name = "Rad_thesaurierend"
        Me.Rad_thesaurierend.Size = New System.Drawing.Size(89, 17)
        Me.Rad_thesaurierend.TabIndex = 10
        Me.Rad_thesaurierend.TabStop = True
        Me.Rad_thesaurierend.Text = "thesaurierend"
        Me.Rad_thesaurierend.UseVisualStyleBackColor = True
        Me.Rad_thesaurierend.Visible = False
        '
        'Label_stpflAnt
        '
        Me.Label_stpflAnt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_stpflAnt.ForeColor = System.Drawing.Color.DimGray
        Me.Label_stpflAnt.Location = New System.Drawing.Point(12, 253)
        Me.Label_stpflAnt.Name = "Label_stpflAnt"
        Me.Label_stpflAnt.Size = New System.Drawing.Size(127, 15)
        Me.Label_stpflAnt.TabIndex = 710
        Me.Label_stpflAnt.Text = "steuerpflichtiger Anteil"
        Me.Label_stpflAnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelQuellensteuersatz
        '
        Me.LabelQuellensteuersatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQuellensteuersatz.ForeColor = System.Drawing.Color.DimGray
        Me.LabelQuellensteuersatz.Location = New System.Drawing.Point(12, 274)
        Me.LabelQuellensteuersatz.Name = "LabelQuellensteuersatz"
        Me.LabelQuellensteuersatz.Size = New System.Drawing.Size(126, 21)
        Me.LabelQuellensteuersatz.TabIndex = 711
        Me.LabelQuellensteuersatz.Text = "Quellensteuersatz %"
        Me.LabelQuellensteuersatz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwSteuerpflAnteil
        '
        Me.txtwSteuerpflAnteil.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwSteuerpflAnteil.Location = New System.Drawing.Point(141, 250)
        Me.txtwSteuerpflAnteil.Name = "txtwSteuerpflAnteil"
        Me.txtwSteuerpflAnteil.Size = New System.Drawing.Size(100, 21)
        Me.txtwSteuerpflAnteil.TabIndex = 12
        Me.txtwSteuerpflAnteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwSteuerpflAnteil.Visible = False
        '
        'txtpQuellensteuersatz
        '
        Me.txtpQuellensteuersatz.BackColor = System.Drawing.SystemColors.Window
        Me.txtpQuellensteuersatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpQuellensteuersatz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtpQuellensteuersatz.Location = New System.Drawing.Point(141, 274)
        Me.txtpQuellensteuersatz.Name = "txtpQuellensteuersatz"
        Me.txtpQuellensteuersatz.Size = New System.Drawing.Size(100, 21)
        Me.txtpQuellensteuersatz.TabIndex = 13
        Me.txtpQuellensteuersatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpQuellensteuersatz.Visible = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(12, 220)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(129, 23)
        Me.Label28.TabIndex = 713
        Me.Label28.Text = "direkter Steuerabzug"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiErtragArt
        '
        Me.comiErtragArt.BackColor = System.Drawing.SystemColors.Window
        Me.comiErtragArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiErtragArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiErtragArt.DropDownWidth = 240
        Me.comiErtragArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiErtragArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiErtragArt.Location = New System.Drawing.Point(141, 221)
        Me.comiErtragArt.MaxDropDownItems = 20
        Me.comiErtragArt.Name = "comiErtragArt"
        Me.comiErtragArt.Size = New System.Drawing.Size(240, 23)
        Me.comiErtragArt.TabIndex = 11
        Me.comiErtragArt.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.but_abbrechen)
        Me.Panel1.Controls.Add(Me.but_ok)
        Me.Panel1.Controls.Add(Me.lbl_Loeschfrage)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.LabelKonto)
        Me.Panel1.Controls.Add(Me.comiZahlungsart)
        Me.Panel1.Controls.Add(Me.comiKontoNR)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LabelArtRate)
        Me.Panel1.Controls.Add(Me.comiArt)
        Me.Panel1.Controls.Add(Me.PanelFormSonstiges)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Location = New System.Drawing.Point(3, 301)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(565, 207)
        Me.Panel1.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(283, 282)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(267, 13)
        Me.Label3.TabIndex = 714
        Me.Label3.Text = "zum Bearbeiten höhe aufziehen, sonst unterer Rand ----"
        Me.Label3.Visible = False
        '
        'Form_Beitraege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 453)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Rad_ausschuettend)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.comiErtragArt)
        Me.Controls.Add(Me.Label_stpflAnt)
        Me.Controls.Add(Me.LabelQuellensteuersatz)
        Me.Controls.Add(Me.txtwSteuerpflAnteil)
        Me.Controls.Add(Me.txtpQuellensteuersatz)
        Me.Controls.Add(Me.Rad_thesaurierend)
        Me.Controls.Add(Me.but_VertragsendeSetzen)
        Me.Controls.Add(Me.but_VertragsbeginnSetzen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtiAnzahl)
        Me.Controls.Add(Me.chk_Einmalzahlung)
        Me.Controls.Add(Me.Panel_Dyn)
        Me.Controls.Add(Me.chk_Dyn)
        Me.Controls.Add(Me.LabelRate)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.comiIntervallAllMon)
        Me.Controls.Add(Me.LabelBetrag)
        Me.Controls.Add(Me.txtwBetrag)
        Me.Controls.Add(Me.txtdBis)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtdAb)
        Me.Controls.Add(Me.Label28)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Beitraege"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Beitragszahlungen"
        Panel_Dyn.ResumeLayout(False)
        Panel_Dyn.PerformLayout()
        Me.PanelFormSonstiges.ResumeLayout(False)
        Me.PanelFormSonstiges.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents LabelBetrag As System.Windows.Forms.Label
    Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtdBis As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtdAb As System.Windows.Forms.TextBox
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents comiIntervallAllMon As System.Windows.Forms.ComboBox
    Friend WithEvents comiKontoNR As System.Windows.Forms.ComboBox
    Friend WithEvents comiZahlungsart As System.Windows.Forms.ComboBox
    Friend WithEvents LabelKonto As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtwDynStartBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtdDynStart As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents comiDynIntervall As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtpDynProz As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents chk_Dyn As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Dyn As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents comiArt As System.Windows.Forms.ComboBox
    Friend WithEvents LabelArtRate As System.Windows.Forms.Label
    Friend WithEvents comiAufwandKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents txt_AufwandBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents PanelFormSonstiges As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chk_Einmalzahlung As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtiAnzahl As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_VertragsbeginnSetzen As System.Windows.Forms.Button
    Friend WithEvents but_VertragsendeSetzen As System.Windows.Forms.Button
    Friend WithEvents Rad_ausschuettend As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_thesaurierend As System.Windows.Forms.RadioButton
    Friend WithEvents Label_stpflAnt As System.Windows.Forms.Label
    Friend WithEvents LabelQuellensteuersatz As System.Windows.Forms.Label
    Friend WithEvents txtwSteuerpflAnteil As System.Windows.Forms.TextBox
    Friend WithEvents txtpQuellensteuersatz As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents comiErtragArt As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
