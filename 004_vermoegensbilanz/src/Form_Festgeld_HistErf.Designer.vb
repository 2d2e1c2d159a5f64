<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Festgeld_HistErf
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
        Me.components = New System.ComponentModel.Container
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.LabelBetrag = New System.Windows.Forms.Label
        Me.txtwZEBruttoWHRG = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtdAb = New System.Windows.Forms.TextBox
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.txtdBis = New System.Windows.Forms.TextBox
        Me.numiMonate = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtpZinssatz = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelWhrg2 = New System.Windows.Forms.Label
        Me.but_Berechnen = New System.Windows.Forms.Button
        Me.txtwZENettoWHRG = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelWhrg4 = New System.Windows.Forms.Label
        Me.but_NettoWieBrutto = New System.Windows.Forms.Button
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.TxtpQuellensteuer = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblwBetragEURO = New System.Windows.Forms.Label
        Me.LabelWhrg3 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblwAktuellWHRG = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblwBetragEUROAnlage = New System.Windows.Forms.Label
        Me.Txt4WKursAnlage = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox
        Me.LabelWhrg1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt4WKursLfztEnde = New System.Windows.Forms.TextBox
        Me.lblwZEBruttoEUR = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblwZENettoEUR = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LblwKursgewinn = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelQuellensteuer2 = New System.Windows.Forms.Label
        Me.LabelQuellensteuer1 = New System.Windows.Forms.Label
        CType(Me.numiMonate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.AutoSize = True
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(261, 377)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Loeschfrage.TabIndex = 574
        Me.lbl_Loeschfrage.Text = "wirklich löschen?"
        Me.lbl_Loeschfrage.Visible = False
        '
        'LabelBetrag
        '
        Me.LabelBetrag.BackColor = System.Drawing.Color.Transparent
        Me.LabelBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelBetrag.Location = New System.Drawing.Point(13, 279)
        Me.LabelBetrag.Name = "LabelBetrag"
        Me.LabelBetrag.Size = New System.Drawing.Size(129, 21)
        Me.LabelBetrag.TabIndex = 573
        Me.LabelBetrag.Text = "Zinsertrag  Brutto"
        Me.LabelBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwZEBruttoWHRG
        '
        Me.txtwZEBruttoWHRG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwZEBruttoWHRG.Location = New System.Drawing.Point(148, 279)
        Me.txtwZEBruttoWHRG.Name = "txtwZEBruttoWHRG"
        Me.txtwZEBruttoWHRG.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem1.Text = "Zinsertrag Brutto"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Zinsertrag VOR Abzug von ZAST, Abgeltungssteuer, Kirchensteuer, Solidaritätszusc" & _
            "hlag." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kann auch per Button berechnet werden."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ToolTipController1.SetSuperTip(Me.txtwZEBruttoWHRG, SuperToolTip1)
        Me.txtwZEBruttoWHRG.TabIndex = 11
        Me.txtwZEBruttoWHRG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(13, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 21)
        Me.Label6.TabIndex = 572
        Me.Label6.Text = "Datum"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdAb
        '
        Me.txtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdAb.Location = New System.Drawing.Point(146, 59)
        Me.txtdAb.Name = "txtdAb"
        Me.txtdAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdAb.TabIndex = 1
        Me.txtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(383, 372)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(80, 23)
        Me.but_ok.TabIndex = 16
        Me.but_ok.Text = "&OK"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(469, 372)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(80, 23)
        Me.but_abbrechen.TabIndex = 17
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'txtdBis
        '
        Me.txtdBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdBis.Location = New System.Drawing.Point(299, 59)
        Me.txtdBis.Name = "txtdBis"
        Me.txtdBis.Size = New System.Drawing.Size(100, 21)
        Me.txtdBis.TabIndex = 5
        Me.txtdBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numiMonate
        '
        Me.numiMonate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numiMonate.Location = New System.Drawing.Point(146, 32)
        Me.numiMonate.Name = "numiMonate"
        Me.numiMonate.Size = New System.Drawing.Size(44, 21)
        Me.numiMonate.TabIndex = 0
        Me.numiMonate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(13, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 21)
        Me.Label3.TabIndex = 580
        Me.Label3.Text = "Laufzeit Monate"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(13, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 21)
        Me.Label4.TabIndex = 582
        Me.Label4.Text = "Zinssatz "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpZinssatz
        '
        Me.txtpZinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpZinssatz.Location = New System.Drawing.Point(148, 252)
        Me.txtpZinssatz.Name = "txtpZinssatz"
        Me.txtpZinssatz.Size = New System.Drawing.Size(100, 21)
        Me.txtpZinssatz.TabIndex = 10
        Me.txtpZinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(249, 252)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 21)
        Me.Label5.TabIndex = 583
        Me.Label5.Text = "%"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelWhrg2
        '
        Me.LabelWhrg2.BackColor = System.Drawing.Color.Transparent
        Me.LabelWhrg2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWhrg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelWhrg2.Location = New System.Drawing.Point(249, 279)
        Me.LabelWhrg2.Name = "LabelWhrg2"
        Me.LabelWhrg2.Size = New System.Drawing.Size(37, 21)
        Me.LabelWhrg2.TabIndex = 583
        Me.LabelWhrg2.Text = "WHR"
        Me.LabelWhrg2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Berechnen
        '
        Me.but_Berechnen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_Berechnen.Location = New System.Drawing.Point(429, 279)
        Me.but_Berechnen.Name = "but_Berechnen"
        Me.but_Berechnen.Size = New System.Drawing.Size(76, 21)
        Me.but_Berechnen.TabIndex = 12
        Me.but_Berechnen.Text = "< berechnen"
        Me.but_Berechnen.UseVisualStyleBackColor = True
        '
        'txtwZENettoWHRG
        '
        Me.txtwZENettoWHRG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwZENettoWHRG.Location = New System.Drawing.Point(148, 327)
        Me.txtwZENettoWHRG.Name = "txtwZENettoWHRG"
        Me.txtwZENettoWHRG.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem2.Text = "Zinsertrag Netto"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Zinsertrag NACH Abzug von ZAST, Abgeltungssteuer, Kirchensteuer, Solidaritätszusc" & _
            "hlag. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Betrag, den die Bank auf Ihr Konto gutschre" & _
            "ibt."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.ToolTipController1.SetSuperTip(Me.txtwZENettoWHRG, SuperToolTip2)
        Me.txtwZENettoWHRG.TabIndex = 14
        Me.txtwZENettoWHRG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(13, 327)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 21)
        Me.Label8.TabIndex = 573
        Me.Label8.Text = "Zinsertrag  Netto"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelWhrg4
        '
        Me.LabelWhrg4.BackColor = System.Drawing.Color.Transparent
        Me.LabelWhrg4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWhrg4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelWhrg4.Location = New System.Drawing.Point(249, 327)
        Me.LabelWhrg4.Name = "LabelWhrg4"
        Me.LabelWhrg4.Size = New System.Drawing.Size(37, 21)
        Me.LabelWhrg4.TabIndex = 583
        Me.LabelWhrg4.Text = "WHR"
        Me.LabelWhrg4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_NettoWieBrutto
        '
        Me.but_NettoWieBrutto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_NettoWieBrutto.Location = New System.Drawing.Point(429, 327)
        Me.but_NettoWieBrutto.Name = "but_NettoWieBrutto"
        Me.but_NettoWieBrutto.Size = New System.Drawing.Size(76, 21)
        Me.but_NettoWieBrutto.TabIndex = 15
        Me.but_NettoWieBrutto.Text = "< Brutto"
        Me.but_NettoWieBrutto.UseVisualStyleBackColor = True
        '
        'ToolTipController1
        '
        Me.ToolTipController1.ToolTipLocation = CType(9, DevExpress.Utils.ToolTipLocation)
        '
        'TxtpQuellensteuer
        '
        Me.TxtpQuellensteuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpQuellensteuer.Location = New System.Drawing.Point(148, 303)
        Me.TxtpQuellensteuer.Name = "TxtpQuellensteuer"
        Me.TxtpQuellensteuer.Size = New System.Drawing.Size(100, 21)
        Me.TxtpQuellensteuer.TabIndex = 13
        Me.TxtpQuellensteuer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetToolTip(Me.TxtpQuellensteuer, "Quellensteuersatz bei ausl. Erträgen")
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(400, 136)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 23)
        Me.Label27.TabIndex = 621
        Me.Label27.Text = "€"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(249, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 23)
        Me.Label26.TabIndex = 620
        Me.Label26.Text = "€"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwBetragEURO
        '
        Me.lblwBetragEURO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBetragEURO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBetragEURO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwBetragEURO.Location = New System.Drawing.Point(299, 137)
        Me.lblwBetragEURO.Name = "lblwBetragEURO"
        Me.lblwBetragEURO.Size = New System.Drawing.Size(100, 21)
        Me.lblwBetragEURO.TabIndex = 8
        Me.lblwBetragEURO.Text = "0,00"
        Me.lblwBetragEURO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelWhrg3
        '
        Me.LabelWhrg3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelWhrg3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWhrg3.Location = New System.Drawing.Point(400, 84)
        Me.LabelWhrg3.Name = "LabelWhrg3"
        Me.LabelWhrg3.Size = New System.Drawing.Size(36, 23)
        Me.LabelWhrg3.TabIndex = 612
        Me.LabelWhrg3.Text = "WHR"
        Me.LabelWhrg3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelWhrg3.Visible = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(13, 133)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 23)
        Me.Label18.TabIndex = 618
        Me.Label18.Text = "in EUR"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwAktuellWHRG
        '
        Me.lblwAktuellWHRG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwAktuellWHRG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwAktuellWHRG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwAktuellWHRG.Location = New System.Drawing.Point(299, 85)
        Me.lblwAktuellWHRG.Name = "lblwAktuellWHRG"
        Me.lblwAktuellWHRG.Size = New System.Drawing.Size(100, 21)
        Me.lblwAktuellWHRG.TabIndex = 6
        Me.lblwAktuellWHRG.Text = "0,00"
        Me.lblwAktuellWHRG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwAktuellWHRG.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(288, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 154)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Laufzeitende"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(136, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 154)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Anlage"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblwBetragEUROAnlage
        '
        Me.lblwBetragEUROAnlage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBetragEUROAnlage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBetragEUROAnlage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwBetragEUROAnlage.Location = New System.Drawing.Point(146, 137)
        Me.lblwBetragEUROAnlage.Name = "lblwBetragEUROAnlage"
        Me.lblwBetragEUROAnlage.Size = New System.Drawing.Size(100, 21)
        Me.lblwBetragEUROAnlage.TabIndex = 4
        Me.lblwBetragEUROAnlage.Text = "0,00"
        Me.lblwBetragEUROAnlage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt4WKursAnlage
        '
        Me.Txt4WKursAnlage.BackColor = System.Drawing.SystemColors.Window
        Me.Txt4WKursAnlage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt4WKursAnlage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Txt4WKursAnlage.Location = New System.Drawing.Point(146, 113)
        Me.Txt4WKursAnlage.Name = "Txt4WKursAnlage"
        Me.Txt4WKursAnlage.Size = New System.Drawing.Size(100, 21)
        Me.Txt4WKursAnlage.TabIndex = 3
        Me.Txt4WKursAnlage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(13, 109)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 23)
        Me.Label14.TabIndex = 613
        Me.Label14.Text = "Währungskurs"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwWertAktuell.Location = New System.Drawing.Point(146, 86)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 2
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelWhrg1
        '
        Me.LabelWhrg1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelWhrg1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWhrg1.Location = New System.Drawing.Point(246, 85)
        Me.LabelWhrg1.Name = "LabelWhrg1"
        Me.LabelWhrg1.Size = New System.Drawing.Size(37, 23)
        Me.LabelWhrg1.TabIndex = 611
        Me.LabelWhrg1.Text = "WHR"
        Me.LabelWhrg1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(13, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 23)
        Me.Label16.TabIndex = 610
        Me.Label16.Text = "Anlagebetrag"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt4WKursLfztEnde
        '
        Me.txt4WKursLfztEnde.BackColor = System.Drawing.SystemColors.Window
        Me.txt4WKursLfztEnde.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4WKursLfztEnde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt4WKursLfztEnde.Location = New System.Drawing.Point(299, 113)
        Me.txt4WKursLfztEnde.Name = "txt4WKursLfztEnde"
        Me.txt4WKursLfztEnde.Size = New System.Drawing.Size(100, 21)
        Me.txt4WKursLfztEnde.TabIndex = 7
        Me.txt4WKursLfztEnde.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwZEBruttoEUR
        '
        Me.lblwZEBruttoEUR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwZEBruttoEUR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwZEBruttoEUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwZEBruttoEUR.Location = New System.Drawing.Point(299, 279)
        Me.lblwZEBruttoEUR.Name = "lblwZEBruttoEUR"
        Me.lblwZEBruttoEUR.Size = New System.Drawing.Size(100, 21)
        Me.lblwZEBruttoEUR.TabIndex = 624
        Me.lblwZEBruttoEUR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(400, 279)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 21)
        Me.Label11.TabIndex = 625
        Me.Label11.Text = "€"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwZENettoEUR
        '
        Me.lblwZENettoEUR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwZENettoEUR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwZENettoEUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwZENettoEUR.Location = New System.Drawing.Point(299, 327)
        Me.lblwZENettoEUR.Name = "lblwZENettoEUR"
        Me.lblwZENettoEUR.Size = New System.Drawing.Size(100, 21)
        Me.lblwZENettoEUR.TabIndex = 626
        Me.lblwZENettoEUR.Text = "0,00"
        Me.lblwZENettoEUR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(400, 327)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 21)
        Me.Label7.TabIndex = 627
        Me.Label7.Text = "€"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblwKursgewinn
        '
        Me.LblwKursgewinn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblwKursgewinn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblwKursgewinn.Location = New System.Drawing.Point(296, 195)
        Me.LblwKursgewinn.Name = "LblwKursgewinn"
        Me.LblwKursgewinn.Size = New System.Drawing.Size(103, 22)
        Me.LblwKursgewinn.TabIndex = 9
        Me.LblwKursgewinn.Text = "0,00"
        Me.LblwKursgewinn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(13, 197)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 19)
        Me.Label13.TabIndex = 629
        Me.Label13.Text = "Kursgewinn"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(400, 195)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 23)
        Me.Label15.TabIndex = 630
        Me.Label15.Text = "€"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 228)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 21)
        Me.Label1.TabIndex = 631
        Me.Label1.Text = "Zinsertrag"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelQuellensteuer2
        '
        Me.LabelQuellensteuer2.BackColor = System.Drawing.Color.Transparent
        Me.LabelQuellensteuer2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQuellensteuer2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelQuellensteuer2.Location = New System.Drawing.Point(249, 303)
        Me.LabelQuellensteuer2.Name = "LabelQuellensteuer2"
        Me.LabelQuellensteuer2.Size = New System.Drawing.Size(17, 21)
        Me.LabelQuellensteuer2.TabIndex = 633
        Me.LabelQuellensteuer2.Text = "%"
        Me.LabelQuellensteuer2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelQuellensteuer1
        '
        Me.LabelQuellensteuer1.BackColor = System.Drawing.Color.Transparent
        Me.LabelQuellensteuer1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQuellensteuer1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelQuellensteuer1.Location = New System.Drawing.Point(13, 303)
        Me.LabelQuellensteuer1.Name = "LabelQuellensteuer1"
        Me.LabelQuellensteuer1.Size = New System.Drawing.Size(129, 21)
        Me.LabelQuellensteuer1.TabIndex = 634
        Me.LabelQuellensteuer1.Text = "Quellensteuerabzug"
        Me.LabelQuellensteuer1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_Festgeld_HistErf
        '
        Me.AcceptButton = Me.but_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.but_abbrechen
        Me.ClientSize = New System.Drawing.Size(561, 407)
        Me.Controls.Add(Me.LabelQuellensteuer1)
        Me.Controls.Add(Me.LabelQuellensteuer2)
        Me.Controls.Add(Me.TxtpQuellensteuer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.LblwKursgewinn)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblwZENettoEUR)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblwZEBruttoEUR)
        Me.Controls.Add(Me.txt4WKursLfztEnde)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblwBetragEURO)
        Me.Controls.Add(Me.LabelWhrg3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblwAktuellWHRG)
        Me.Controls.Add(Me.lblwBetragEUROAnlage)
        Me.Controls.Add(Me.Txt4WKursAnlage)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtwWertAktuell)
        Me.Controls.Add(Me.LabelWhrg1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.but_NettoWieBrutto)
        Me.Controls.Add(Me.but_Berechnen)
        Me.Controls.Add(Me.LabelWhrg4)
        Me.Controls.Add(Me.LabelWhrg2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtpZinssatz)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numiMonate)
        Me.Controls.Add(Me.txtdBis)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LabelBetrag)
        Me.Controls.Add(Me.txtwZENettoWHRG)
        Me.Controls.Add(Me.txtwZEBruttoWHRG)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtdAb)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label20)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Festgeld_HistErf"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form_Festgeld_HistErf"
        CType(Me.numiMonate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents LabelBetrag As System.Windows.Forms.Label
    Friend WithEvents txtwZEBruttoWHRG As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtdAb As System.Windows.Forms.TextBox
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents txtdBis As System.Windows.Forms.TextBox
    Friend WithEvents numiMonate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtpZinssatz As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelWhrg2 As System.Windows.Forms.Label
    Friend WithEvents but_Berechnen As System.Windows.Forms.Button
    Friend WithEvents txtwZENettoWHRG As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelWhrg4 As System.Windows.Forms.Label
    Friend WithEvents but_NettoWieBrutto As System.Windows.Forms.Button
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblwBetragEURO As System.Windows.Forms.Label
    Friend WithEvents LabelWhrg3 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblwAktuellWHRG As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblwBetragEUROAnlage As System.Windows.Forms.Label
    Friend WithEvents Txt4WKursAnlage As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtwWertAktuell As System.Windows.Forms.TextBox
    Friend WithEvents LabelWhrg1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt4WKursLfztEnde As System.Windows.Forms.TextBox
    Friend WithEvents lblwZEBruttoEUR As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblwZENettoEUR As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblwKursgewinn As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtpQuellensteuer As System.Windows.Forms.TextBox
    Friend WithEvents LabelQuellensteuer2 As System.Windows.Forms.Label
    Friend WithEvents LabelQuellensteuer1 As System.Windows.Forms.Label
End Class
