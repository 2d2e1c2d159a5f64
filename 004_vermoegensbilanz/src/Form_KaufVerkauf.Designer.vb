<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_KaufVerkauf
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_KaufVerkauf))
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.txtdDatum = New System.Windows.Forms.TextBox
        Me.txt5Stueck = New System.Windows.Forms.TextBox
        Me.txt5Kurs = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelSuSpesen = New System.Windows.Forms.Label
        Me.lblwGesamt = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblwSpesen = New System.Windows.Forms.Label
        Me.lblwKurswert = New System.Windows.Forms.Label
        Me.lbl_Bezeichnung = New System.Windows.Forms.Label
        Me.Lbl_ISIN = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtwSpesen = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtwSpesen_Whrg = New System.Windows.Forms.TextBox
        Me.lbl_LoeschText = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtwSoEA = New System.Windows.Forms.TextBox
        Me.lblwsoEA = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lbl_Kurswaehrung = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelwWhrgKurs = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txt5WhrgKurs = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtwSoEA_Whrg = New System.Windows.Forms.TextBox
        Me.lblwKurswert_Whrg = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtwBoni = New System.Windows.Forms.TextBox
        Me.dtp_Uhrzeit = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.LabelStziWhrg = New System.Windows.Forms.Label
        Me.LabelStueckzins = New System.Windows.Forms.Label
        Me.txtwStueckzins = New System.Windows.Forms.TextBox
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.txtwSoli = New System.Windows.Forms.TextBox
        Me.txtwAbgeltungssteuer = New System.Windows.Forms.TextBox
        Me.txtwKirchensteuer = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ToolTipControllerSofort = New DevExpress.Utils.ToolTipController(Me.components)
        Me.LabelSoli = New System.Windows.Forms.Label
        Me.LabelAbgSt = New System.Windows.Forms.Label
        Me.labelKirche = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblwSteuer = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.LabelNWwhrg = New System.Windows.Forms.Label
        Me.LabelWHRGGesamt = New System.Windows.Forms.Label
        Me.lblwGesamtWHRG = New System.Windows.Forms.Label
        Me.but_Stuckzinsrechnen = New System.Windows.Forms.Button
        Me.label_Stueckzins = New System.Windows.Forms.Label
        Me.but_InfoErwerbAm = New System.Windows.Forms.Button
        Me.LabelWertstellungshinweis = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Abbrechen.Location = New System.Drawing.Point(543, 5)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 1
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_OK.Location = New System.Drawing.Point(462, 5)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 0
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'txtdDatum
        '
        Me.txtdDatum.Location = New System.Drawing.Point(126, 43)
        Me.txtdDatum.Name = "txtdDatum"
        Me.txtdDatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdDatum.TabIndex = 0
        Me.txtdDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt5Stueck
        '
        Me.txt5Stueck.Location = New System.Drawing.Point(126, 70)
        Me.txt5Stueck.Name = "txt5Stueck"
        Me.txt5Stueck.Size = New System.Drawing.Size(100, 21)
        Me.txt5Stueck.TabIndex = 2
        Me.txt5Stueck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt5Kurs
        '
        Me.txt5Kurs.Location = New System.Drawing.Point(126, 97)
        Me.txt5Kurs.Name = "txt5Kurs"
        Me.txt5Kurs.Size = New System.Drawing.Size(100, 21)
        Me.txt5Kurs.TabIndex = 3
        Me.txt5Kurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Datum   Std:Min"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Stück / Nennwert"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Kurs"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Kurswert"
        '
        'LabelSuSpesen
        '
        Me.LabelSuSpesen.AutoSize = True
        Me.LabelSuSpesen.Location = New System.Drawing.Point(21, 240)
        Me.LabelSuSpesen.Name = "LabelSuSpesen"
        Me.LabelSuSpesen.Size = New System.Drawing.Size(88, 15)
        Me.LabelSuSpesen.TabIndex = 8
        Me.LabelSuSpesen.Text = "+/- Su. Spesen"
        '
        'lblwGesamt
        '
        Me.lblwGesamt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwGesamt.Location = New System.Drawing.Point(126, 316)
        Me.lblwGesamt.Name = "lblwGesamt"
        Me.lblwGesamt.Size = New System.Drawing.Size(100, 15)
        Me.lblwGesamt.TabIndex = 9
        Me.lblwGesamt.Text = "0,00"
        Me.lblwGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(20, 316)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 14)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Gesamt"
        '
        'lblwSpesen
        '
        Me.lblwSpesen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwSpesen.Location = New System.Drawing.Point(140, 240)
        Me.lblwSpesen.Name = "lblwSpesen"
        Me.lblwSpesen.Size = New System.Drawing.Size(86, 15)
        Me.lblwSpesen.TabIndex = 11
        Me.lblwSpesen.Text = "0,00"
        Me.lblwSpesen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblwKurswert
        '
        Me.lblwKurswert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwKurswert.Location = New System.Drawing.Point(126, 155)
        Me.lblwKurswert.Name = "lblwKurswert"
        Me.lblwKurswert.Size = New System.Drawing.Size(100, 15)
        Me.lblwKurswert.TabIndex = 12
        Me.lblwKurswert.Text = "0,00"
        Me.lblwKurswert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Bezeichnung
        '
        Me.lbl_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bezeichnung.Location = New System.Drawing.Point(21, 7)
        Me.lbl_Bezeichnung.Name = "lbl_Bezeichnung"
        Me.lbl_Bezeichnung.Size = New System.Drawing.Size(329, 15)
        Me.lbl_Bezeichnung.TabIndex = 11
        Me.lbl_Bezeichnung.Text = "WP-Bezeichnung"
        Me.lbl_Bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ISIN
        '
        Me.Lbl_ISIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ISIN.Location = New System.Drawing.Point(422, 7)
        Me.Lbl_ISIN.Name = "Lbl_ISIN"
        Me.Lbl_ISIN.Size = New System.Drawing.Size(116, 15)
        Me.Lbl_ISIN.TabIndex = 11
        Me.Lbl_ISIN.Text = "DE0000000000"
        Me.Lbl_ISIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(318, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 15)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Gebühren / Prov."
        '
        'txtwSpesen
        '
        Me.txtwSpesen.Location = New System.Drawing.Point(437, 43)
        Me.txtwSpesen.Name = "txtwSpesen"
        Me.txtwSpesen.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem1.Appearance.Image = My.Resources.CalculatorHS
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.Image = My.Resources.CalculatorHS
        ToolTipTitleItem1.Text = "Rechner"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Zum Addieren von Einzelbeträgen oder zum Umrechnen von DM in EURO können Sie einen Rechner aufrufen. "
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Doppelklick in das Betragsfeld öffnet den Rechner"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.ToolTipController1.SetSuperTip(Me.txtwSpesen, SuperToolTip1)
        Me.txtwSpesen.TabIndex = 6
        Me.txtwSpesen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(318, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 15)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Gebühren / Prov."
        '
        'txtwSpesen_Whrg
        '
        Me.txtwSpesen_Whrg.Location = New System.Drawing.Point(437, 70)
        Me.txtwSpesen_Whrg.Name = "txtwSpesen_Whrg"
        Me.txtwSpesen_Whrg.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem3.Text = "Rechner"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Zum Addieren von Einzelbeträgen oder zum Umrechnen von DM in EURO können Sie einen Rechner aufrufen. "
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "Doppelklick in Betragsfeld öffnet den Rechner"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.ToolTipController1.SetSuperTip(Me.txtwSpesen_Whrg, SuperToolTip2)
        Me.txtwSpesen_Whrg.TabIndex = 7
        Me.txtwSpesen_Whrg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_LoeschText
        '
        Me.lbl_LoeschText.AutoSize = True
        Me.lbl_LoeschText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschText.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.lbl_LoeschText.Location = New System.Drawing.Point(349, 9)
        Me.lbl_LoeschText.Name = "lbl_LoeschText"
        Me.lbl_LoeschText.Size = New System.Drawing.Size(107, 15)
        Me.lbl_LoeschText.TabIndex = 21
        Me.lbl_LoeschText.Text = "wirklich löschen?"
        Me.lbl_LoeschText.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.but_Abbrechen)
        Me.Panel1.Controls.Add(Me.but_OK)
        Me.Panel1.Controls.Add(Me.lbl_LoeschText)
        Me.Panel1.Location = New System.Drawing.Point(-3, 364)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(631, 38)
        Me.Panel1.TabIndex = 22
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lbl_Bezeichnung)
        Me.Panel2.Controls.Add(Me.Lbl_ISIN)
        Me.Panel2.Location = New System.Drawing.Point(-3, -2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(631, 29)
        Me.Panel2.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(0, 364)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(627, 2)
        Me.Label4.TabIndex = 33
        '
        'txtwSoEA
        '
        Me.txtwSoEA.Location = New System.Drawing.Point(435, 234)
        Me.txtwSoEA.Name = "txtwSoEA"
        Me.txtwSoEA.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem5.Text = "Sonstiger Aufwand"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Kaufpreis von Bezugsrechten, die zum Erwerb erforderlich waren oder Aufwand i.R. eines Umtausches" & vbCrLf & vbCrLf & "Keine normalen Spesen hier erfassen!"
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.ToolTipController1.SetSuperTip(Me.txtwSoEA, SuperToolTip3)
        Me.txtwSoEA.TabIndex = 12
        Me.txtwSoEA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwsoEA
        '
        Me.lblwsoEA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwsoEA.Location = New System.Drawing.Point(143, 267)
        Me.lblwsoEA.Name = "lblwsoEA"
        Me.lblwsoEA.Size = New System.Drawing.Size(83, 15)
        Me.lblwsoEA.TabIndex = 37
        Me.lblwsoEA.Text = "0,00"
        Me.lblwsoEA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 267)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 15)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "+ so. Aufwand/Boni"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(318, 237)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        ToolTipTitleItem6.Text = "Sonstiger Aufwand"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Kaufpreis von Bezugsrechten, die zum Erwerb erforderlich waren oder Aufwand i.R. eines Umtausches" & vbCrLf & vbCrLf & "Keine normalen Spesen hier erfassen!"
        SuperToolTip4.Items.Add(ToolTipTitleItem6)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.ToolTipController1.SetSuperTip(Me.Label6, SuperToolTip4)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "sonstiger Aufwand"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(318, 264)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 15)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "sonstiger Aufwand"
        Me.ToolTip1.SetToolTip(Me.Label16, "Kaufpreis von Bezugsrechten, die zum Erwerb erforderlich waren oder Aufwand i.R. eines Umtausches")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(318, 294)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 15)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "Bonifikation"
        '
        'lbl_Kurswaehrung
        '
        Me.lbl_Kurswaehrung.AutoSize = True
        Me.lbl_Kurswaehrung.Location = New System.Drawing.Point(229, 100)
        Me.lbl_Kurswaehrung.Name = "lbl_Kurswaehrung"
        Me.lbl_Kurswaehrung.Size = New System.Drawing.Size(33, 15)
        Me.lbl_Kurswaehrung.TabIndex = 3
        Me.lbl_Kurswaehrung.Text = "USD"
        Me.lbl_Kurswaehrung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(539, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "€"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(537, 237)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(14, 15)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "€"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(539, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 15)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "USD"
        '
        'LabelwWhrgKurs
        '
        Me.LabelwWhrgKurs.AutoSize = True
        Me.LabelwWhrgKurs.Location = New System.Drawing.Point(229, 127)
        Me.LabelwWhrgKurs.Name = "LabelwWhrgKurs"
        Me.LabelwWhrgKurs.Size = New System.Drawing.Size(33, 15)
        Me.LabelwWhrgKurs.TabIndex = 52
        Me.LabelwWhrgKurs.Text = "USD"
        Me.LabelwWhrgKurs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(21, 127)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 15)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Währungskurs"
        '
        'txt5WhrgKurs
        '
        Me.txt5WhrgKurs.Location = New System.Drawing.Point(126, 124)
        Me.txt5WhrgKurs.Name = "txt5WhrgKurs"
        Me.txt5WhrgKurs.Size = New System.Drawing.Size(100, 21)
        Me.txt5WhrgKurs.TabIndex = 4
        Me.txt5WhrgKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(537, 264)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 15)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "USD"
        '
        'txtwSoEA_Whrg
        '
        Me.txtwSoEA_Whrg.Location = New System.Drawing.Point(435, 261)
        Me.txtwSoEA_Whrg.Name = "txtwSoEA_Whrg"
        Me.txtwSoEA_Whrg.Size = New System.Drawing.Size(100, 21)
        Me.txtwSoEA_Whrg.TabIndex = 13
        Me.txtwSoEA_Whrg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwKurswert_Whrg
        '
        Me.lblwKurswert_Whrg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwKurswert_Whrg.Location = New System.Drawing.Point(126, 182)
        Me.lblwKurswert_Whrg.Name = "lblwKurswert_Whrg"
        Me.lblwKurswert_Whrg.Size = New System.Drawing.Size(100, 15)
        Me.lblwKurswert_Whrg.TabIndex = 61
        Me.lblwKurswert_Whrg.Text = "0,00"
        Me.lblwKurswert_Whrg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(21, 182)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 15)
        Me.Label18.TabIndex = 60
        Me.Label18.Text = "Kurswert"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(229, 182)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 15)
        Me.Label20.TabIndex = 62
        Me.Label20.Text = "USD"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(229, 155)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 15)
        Me.Label21.TabIndex = 63
        Me.Label21.Text = "€"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(537, 293)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(14, 15)
        Me.Label22.TabIndex = 66
        Me.Label22.Text = "€"
        '
        'TxtwBoni
        '
        Me.TxtwBoni.Location = New System.Drawing.Point(435, 290)
        Me.TxtwBoni.Name = "TxtwBoni"
        Me.TxtwBoni.Size = New System.Drawing.Size(100, 21)
        Me.TxtwBoni.TabIndex = 14
        Me.TxtwBoni.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtp_Uhrzeit
        '
        Me.dtp_Uhrzeit.CustomFormat = "HH:mm"
        Me.dtp_Uhrzeit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Uhrzeit.Location = New System.Drawing.Point(228, 43)
        Me.dtp_Uhrzeit.Name = "dtp_Uhrzeit"
        Me.dtp_Uhrzeit.ShowUpDown = True
        Me.dtp_Uhrzeit.Size = New System.Drawing.Size(57, 21)
        Me.dtp_Uhrzeit.TabIndex = 1
        Me.ToolTipControllerSofort.SetTitle(Me.dtp_Uhrzeit, "Uhrzeit")
        Me.ToolTipControllerSofort.SetToolTip(Me.dtp_Uhrzeit, "Wenn an einem Tag mehrere Käufe und Verkäufe erfolgen bitte Uhrzeit erfassen.")
        Me.ToolTipControllerSofort.SetToolTipIconType(Me.dtp_Uhrzeit, DevExpress.Utils.ToolTipIconType.Hand)
        Me.dtp_Uhrzeit.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(229, 240)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(14, 15)
        Me.Label17.TabIndex = 72
        Me.Label17.Text = "€"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(229, 267)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 15)
        Me.Label24.TabIndex = 73
        Me.Label24.Text = "€"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(229, 315)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(14, 15)
        Me.Label27.TabIndex = 75
        Me.Label27.Text = "€"
        '
        'LabelStziWhrg
        '
        Me.LabelStziWhrg.AutoSize = True
        Me.LabelStziWhrg.Location = New System.Drawing.Point(228, 209)
        Me.LabelStziWhrg.Name = "LabelStziWhrg"
        Me.LabelStziWhrg.Size = New System.Drawing.Size(33, 15)
        Me.LabelStziWhrg.TabIndex = 78
        Me.LabelStziWhrg.Text = "USD"
        '
        'LabelStueckzins
        '
        Me.LabelStueckzins.AutoSize = True
        Me.LabelStueckzins.Location = New System.Drawing.Point(21, 209)
        Me.LabelStueckzins.Name = "LabelStueckzins"
        Me.LabelStueckzins.Size = New System.Drawing.Size(69, 15)
        Me.LabelStueckzins.TabIndex = 76
        Me.LabelStueckzins.Text = "+ Stückzins"
        '
        'txtwStueckzins
        '
        Me.txtwStueckzins.Location = New System.Drawing.Point(126, 206)
        Me.txtwStueckzins.Name = "txtwStueckzins"
        Me.txtwStueckzins.Size = New System.Drawing.Size(100, 21)
        Me.txtwStueckzins.TabIndex = 5
        Me.txtwStueckzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 50000
        '
        'txtwSoli
        '
        Me.txtwSoli.Location = New System.Drawing.Point(437, 127)
        Me.txtwSoli.Name = "txtwSoli"
        Me.txtwSoli.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem7.Text = "Rechner"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Zum Addieren von Einzelbeträgen oder zum Umrechnen von DM in EURO können Sie einen Rechner aufrufen. " & vbCrLf & vbCrLf & "Steuererstattungen bitte als negative Zahl erfassen (z.B. -10)."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "Doppelklick in Betragsfeld öffnet den Rechner"
        SuperToolTip5.Items.Add(ToolTipTitleItem7)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.Items.Add(ToolTipTitleItem8)
        Me.ToolTipController1.SetSuperTip(Me.txtwSoli, SuperToolTip5)
        Me.txtwSoli.TabIndex = 9
        Me.txtwSoli.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwAbgeltungssteuer
        '
        Me.txtwAbgeltungssteuer.Location = New System.Drawing.Point(437, 100)
        Me.txtwAbgeltungssteuer.Name = "txtwAbgeltungssteuer"
        Me.txtwAbgeltungssteuer.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem9.Appearance.Image = My.Resources.CalculatorHS
        ToolTipTitleItem9.Appearance.Options.UseImage = True
        ToolTipTitleItem9.Image = My.Resources.CalculatorHS
        ToolTipTitleItem9.Text = "Rechner"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Zum Addieren von Einzelbeträgen oder zum Umrechnen von DM in EURO können Sie einen Rechner aufrufen. " & vbCrLf & vbCrLf & "Steuererstattungen bitte als negative Zahl erfassen (z.B. -100)."
        ToolTipTitleItem10.LeftIndent = 6
        ToolTipTitleItem10.Text = "Doppelklick in das Betragsfeld öffnet den Rechner"
        SuperToolTip6.Items.Add(ToolTipTitleItem9)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip6.Items.Add(ToolTipTitleItem10)
        Me.ToolTipController1.SetSuperTip(Me.txtwAbgeltungssteuer, SuperToolTip6)
        Me.txtwAbgeltungssteuer.TabIndex = 8
        Me.txtwAbgeltungssteuer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwKirchensteuer
        '
        Me.txtwKirchensteuer.Location = New System.Drawing.Point(437, 154)
        Me.txtwKirchensteuer.Name = "txtwKirchensteuer"
        Me.txtwKirchensteuer.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem11.Text = "Rechner"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Zum Addieren von Einzelbeträgen oder zum Umrechnen von DM in EURO können Sie einen Rechner aufrufen. " & vbCrLf & vbCrLf & "Steuererstattungen bitte als negative Zahl erfassen (z.B. -10)."
        ToolTipTitleItem12.LeftIndent = 6
        ToolTipTitleItem12.Text = "Doppelklick in Betragsfeld öffnet den Rechner"
        SuperToolTip7.Items.Add(ToolTipTitleItem11)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.Items.Add(ToolTipTitleItem12)
        Me.ToolTipController1.SetSuperTip(Me.txtwKirchensteuer, SuperToolTip7)
        Me.txtwKirchensteuer.TabIndex = 10
        Me.txtwKirchensteuer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.CalculatorHS
        Me.PictureBox1.Location = New System.Drawing.Point(578, 45)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        ToolTipTitleItem13.Text = "Rechner"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Beträge Addieren " & vbCrLf & "und Umrechnen von DM -> Euro"
        ToolTipTitleItem14.LeftIndent = 6
        ToolTipTitleItem14.Text = "Doppelklick in Betragsfeld öffnet den Rechner"
        SuperToolTip8.Items.Add(ToolTipTitleItem13)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip8.Items.Add(ToolTipTitleItem14)
        Me.ToolTipControllerSofort.SetSuperTip(Me.PictureBox1, SuperToolTip8)
        Me.PictureBox1.TabIndex = 79
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.CalculatorHS
        Me.PictureBox2.Location = New System.Drawing.Point(578, 73)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        ToolTipTitleItem15.Text = "Rechner"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Beträge addieren"
        ToolTipTitleItem16.LeftIndent = 6
        ToolTipTitleItem16.Text = "Doppelklick in Betragsfeld öffnet den Rechner"
        SuperToolTip9.Items.Add(ToolTipTitleItem15)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip9.Items.Add(ToolTipTitleItem16)
        Me.ToolTipControllerSofort.SetSuperTip(Me.PictureBox2, SuperToolTip9)
        Me.PictureBox2.TabIndex = 79
        Me.PictureBox2.TabStop = False
        '
        'ToolTipControllerSofort
        '
        Me.ToolTipControllerSofort.AutoPopDelay = 50000
        Me.ToolTipControllerSofort.InitialDelay = 1
        Me.ToolTipControllerSofort.ReshowDelay = 1
        Me.ToolTipControllerSofort.Rounded = True
        '
        'LabelSoli
        '
        Me.LabelSoli.AutoSize = True
        Me.LabelSoli.Location = New System.Drawing.Point(318, 130)
        Me.LabelSoli.Name = "LabelSoli"
        Me.LabelSoli.Size = New System.Drawing.Size(118, 15)
        Me.LabelSoli.TabIndex = 83
        Me.LabelSoli.Text = "Solidaritätszuschlag"
        '
        'LabelAbgSt
        '
        Me.LabelAbgSt.AutoSize = True
        Me.LabelAbgSt.Location = New System.Drawing.Point(318, 103)
        Me.LabelAbgSt.Name = "LabelAbgSt"
        Me.LabelAbgSt.Size = New System.Drawing.Size(104, 15)
        Me.LabelAbgSt.TabIndex = 82
        Me.LabelAbgSt.Text = "Abgeltungssteuer"
        '
        'labelKirche
        '
        Me.labelKirche.AutoSize = True
        Me.labelKirche.Location = New System.Drawing.Point(318, 157)
        Me.labelKirche.Name = "labelKirche"
        Me.labelKirche.Size = New System.Drawing.Size(84, 15)
        Me.labelKirche.TabIndex = 85
        Me.labelKirche.Text = "Kirchensteuer"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(539, 103)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(14, 15)
        Me.Label29.TabIndex = 86
        Me.Label29.Text = "€"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(539, 130)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(14, 15)
        Me.Label30.TabIndex = 87
        Me.Label30.Text = "€"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(539, 157)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(14, 15)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = "€"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(229, 292)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(14, 15)
        Me.Label32.TabIndex = 91
        Me.Label32.Text = "€"
        '
        'lblwSteuer
        '
        Me.lblwSteuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwSteuer.Location = New System.Drawing.Point(143, 292)
        Me.lblwSteuer.Name = "lblwSteuer"
        Me.lblwSteuer.Size = New System.Drawing.Size(83, 15)
        Me.lblwSteuer.TabIndex = 90
        Me.lblwSteuer.Text = "0,00"
        Me.lblwSteuer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(21, 292)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(50, 15)
        Me.Label34.TabIndex = 89
        Me.Label34.Text = "- Steuer"
        '
        'LabelNWwhrg
        '
        Me.LabelNWwhrg.AutoSize = True
        Me.LabelNWwhrg.Location = New System.Drawing.Point(229, 73)
        Me.LabelNWwhrg.Name = "LabelNWwhrg"
        Me.LabelNWwhrg.Size = New System.Drawing.Size(33, 15)
        Me.LabelNWwhrg.TabIndex = 95
        Me.LabelNWwhrg.Text = "USD"
        Me.LabelNWwhrg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelNWwhrg.Visible = False
        '
        'LabelWHRGGesamt
        '
        Me.LabelWHRGGesamt.AutoSize = True
        Me.LabelWHRGGesamt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWHRGGesamt.ForeColor = System.Drawing.Color.DimGray
        Me.LabelWHRGGesamt.Location = New System.Drawing.Point(229, 338)
        Me.LabelWHRGGesamt.Name = "LabelWHRGGesamt"
        Me.LabelWHRGGesamt.Size = New System.Drawing.Size(33, 15)
        Me.LabelWHRGGesamt.TabIndex = 97
        Me.LabelWHRGGesamt.Text = "USD"
        '
        'lblwGesamtWHRG
        '
        Me.lblwGesamtWHRG.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwGesamtWHRG.ForeColor = System.Drawing.Color.DimGray
        Me.lblwGesamtWHRG.Location = New System.Drawing.Point(126, 339)
        Me.lblwGesamtWHRG.Name = "lblwGesamtWHRG"
        Me.lblwGesamtWHRG.Size = New System.Drawing.Size(100, 15)
        Me.lblwGesamtWHRG.TabIndex = 96
        Me.lblwGesamtWHRG.Text = "0,00"
        Me.lblwGesamtWHRG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_Stuckzinsrechnen
        '
        Me.but_Stuckzinsrechnen.BackgroundImage = CType(resources.GetObject("but_Stuckzinsrechnen.BackgroundImage"), System.Drawing.Image)
        Me.but_Stuckzinsrechnen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Stuckzinsrechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Stuckzinsrechnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Stuckzinsrechnen.Image = CType(resources.GetObject("but_Stuckzinsrechnen.Image"), System.Drawing.Image)
        Me.but_Stuckzinsrechnen.Location = New System.Drawing.Point(264, 206)
        Me.but_Stuckzinsrechnen.Name = "but_Stuckzinsrechnen"
        Me.but_Stuckzinsrechnen.Size = New System.Drawing.Size(21, 21)
        Me.but_Stuckzinsrechnen.TabIndex = 98
        Me.but_Stuckzinsrechnen.TabStop = False
        Me.but_Stuckzinsrechnen.UseVisualStyleBackColor = False
        '
        'label_Stueckzins
        '
        Me.label_Stueckzins.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.label_Stueckzins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Stueckzins.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.label_Stueckzins.Location = New System.Drawing.Point(287, 206)
        Me.label_Stueckzins.Name = "label_Stueckzins"
        Me.label_Stueckzins.Size = New System.Drawing.Size(248, 21)
        Me.label_Stueckzins.TabIndex = 353
        Me.label_Stueckzins.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoErwerbAm
        '
        Me.but_InfoErwerbAm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoErwerbAm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoErwerbAm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoErwerbAm.Location = New System.Drawing.Point(287, 43)
        Me.but_InfoErwerbAm.Name = "but_InfoErwerbAm"
        Me.but_InfoErwerbAm.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoErwerbAm.TabIndex = 354
        Me.but_InfoErwerbAm.TabStop = False
        Me.but_InfoErwerbAm.Text = "i"
        '
        'LabelWertstellungshinweis
        '
        Me.LabelWertstellungshinweis.AutoSize = True
        Me.LabelWertstellungshinweis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWertstellungshinweis.Location = New System.Drawing.Point(21, 58)
        Me.LabelWertstellungshinweis.Name = "LabelWertstellungshinweis"
        Me.LabelWertstellungshinweis.Size = New System.Drawing.Size(75, 14)
        Me.LabelWertstellungshinweis.TabIndex = 355
        Me.LabelWertstellungshinweis.Text = "(Wertstellung)"
        '
        'Form_KaufVerkauf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(626, 399)
        Me.Controls.Add(Me.LabelWertstellungshinweis)
        Me.Controls.Add(Me.but_InfoErwerbAm)
        Me.Controls.Add(Me.label_Stueckzins)
        Me.Controls.Add(Me.but_Stuckzinsrechnen)
        Me.Controls.Add(Me.LabelWHRGGesamt)
        Me.Controls.Add(Me.lblwGesamtWHRG)
        Me.Controls.Add(Me.LabelNWwhrg)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblwKurswert_Whrg)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.lblwSteuer)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.labelKirche)
        Me.Controls.Add(Me.txtwKirchensteuer)
        Me.Controls.Add(Me.LabelSoli)
        Me.Controls.Add(Me.txtwSoli)
        Me.Controls.Add(Me.LabelAbgSt)
        Me.Controls.Add(Me.txtwAbgeltungssteuer)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtwStueckzins)
        Me.Controls.Add(Me.LabelStziWhrg)
        Me.Controls.Add(Me.LabelStueckzins)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.dtp_Uhrzeit)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TxtwBoni)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtwSoEA_Whrg)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LabelwWhrgKurs)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt5WhrgKurs)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbl_Kurswaehrung)
        Me.Controls.Add(Me.lblwsoEA)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtwSoEA)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblwGesamt)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtwSpesen_Whrg)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtwSpesen)
        Me.Controls.Add(Me.lblwKurswert)
        Me.Controls.Add(Me.lblwSpesen)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LabelSuSpesen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt5Kurs)
        Me.Controls.Add(Me.txt5Stueck)
        Me.Controls.Add(Me.txtdDatum)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_KaufVerkauf"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kauf"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents txtdDatum As System.Windows.Forms.TextBox
    Friend WithEvents txt5Stueck As System.Windows.Forms.TextBox
    Friend WithEvents txt5Kurs As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelSuSpesen As System.Windows.Forms.Label
    Friend WithEvents lblwGesamt As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblwSpesen As System.Windows.Forms.Label
    Friend WithEvents lblwKurswert As System.Windows.Forms.Label
    Friend WithEvents lbl_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Lbl_ISIN As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtwSpesen As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtwSpesen_Whrg As System.Windows.Forms.TextBox
    Friend WithEvents lbl_LoeschText As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtwSoEA As System.Windows.Forms.TextBox
    Friend WithEvents lblwsoEA As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_Kurswaehrung As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelwWhrgKurs As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt5WhrgKurs As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtwSoEA_Whrg As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblwKurswert_Whrg As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtwBoni As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtp_Uhrzeit As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LabelStziWhrg As System.Windows.Forms.Label
    Friend WithEvents LabelStueckzins As System.Windows.Forms.Label
    Friend WithEvents txtwStueckzins As System.Windows.Forms.TextBox
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTipControllerSofort As DevExpress.Utils.ToolTipController
    Friend WithEvents LabelSoli As System.Windows.Forms.Label
    Friend WithEvents txtwSoli As System.Windows.Forms.TextBox
    Friend WithEvents LabelAbgSt As System.Windows.Forms.Label
    Friend WithEvents txtwAbgeltungssteuer As System.Windows.Forms.TextBox
    Friend WithEvents labelKirche As System.Windows.Forms.Label
    Friend WithEvents txtwKirchensteuer As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblwSteuer As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LabelNWwhrg As System.Windows.Forms.Label
    Friend WithEvents LabelWHRGGesamt As System.Windows.Forms.Label
    Friend WithEvents lblwGesamtWHRG As System.Windows.Forms.Label
    Friend WithEvents but_Stuckzinsrechnen As System.Windows.Forms.Button
    Friend WithEvents label_Stueckzins As System.Windows.Forms.Label
    Friend WithEvents but_InfoErwerbAm As System.Windows.Forms.Button
    Friend WithEvents LabelWertstellungshinweis As System.Windows.Forms.Label
End Class
