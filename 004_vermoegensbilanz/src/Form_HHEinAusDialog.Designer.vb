<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_HHEinAusDialog
   Inherits System.Windows.Forms.Form

   'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose( ByVal disposing As Boolean )
      Try
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         MyBase.Dispose( disposing )
      End Try
   End Sub

   'Wird vom Windows Form-Designer benötigt.
   Private components As System.ComponentModel.IContainer

   'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
   'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
   'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_HHEinAusDialog))
      Me.txt_Geschaeft = New System.Windows.Forms.TextBox
      Me.Panel1 = New System.Windows.Forms.Panel
      Me.GroupBox2 = New System.Windows.Forms.GroupBox
      Me.Label3 = New System.Windows.Forms.Label
      Me.comiPers = New System.Windows.Forms.ComboBox
      Me.Label10 = New System.Windows.Forms.Label
      Me.Label9 = New System.Windows.Forms.Label
      Me.LiB_Art = New System.Windows.Forms.ListBox
      Me.Lib_Kategorie = New System.Windows.Forms.ListBox
      Me.But_InfoPausch = New System.Windows.Forms.Button
      Me.lbl_Betrag = New System.Windows.Forms.Label
      Me.Label5 = New System.Windows.Forms.Label
      Me.Label8 = New System.Windows.Forms.Label
      Me.com_Zahlungsart = New System.Windows.Forms.ComboBox
      Me.DTP_Datum = New System.Windows.Forms.DateTimePicker
      Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
      Me.Label2 = New System.Windows.Forms.Label
      Me.txtwBetrag = New System.Windows.Forms.TextBox
      Me.lbl_Geschaeft = New System.Windows.Forms.Label
      Me.chk_keinDSchnittRechnen = New System.Windows.Forms.CheckBox
      Me.Label1 = New System.Windows.Forms.Label
      Me.Panel_Ausgabe = New System.Windows.Forms.Panel
      Me.GroupBox1 = New System.Windows.Forms.GroupBox
      Me.chk_Steuerrelevant = New System.Windows.Forms.CheckBox
      Me.Label11 = New System.Windows.Forms.Label
      Me.txtbGewLstMon = New System.Windows.Forms.TextBox
      Me.Label6 = New System.Windows.Forms.Label
      Me.Label7 = New System.Windows.Forms.Label
      Me.but_GewLst24 = New System.Windows.Forms.Button
      Me.txtdGewLst = New System.Windows.Forms.TextBox
      Me.chk_Anschaffung = New System.Windows.Forms.CheckBox
      Me.chk_Hausrat = New System.Windows.Forms.CheckBox
      Me.but_InfoGewaehrleistung = New System.Windows.Forms.Button
      Me.lbl_EA = New System.Windows.Forms.Label
      Me.Rad_Einnahme = New System.Windows.Forms.RadioButton
      Me.Rad_Ausgabe = New System.Windows.Forms.RadioButton
      Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
      Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter
      Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
      Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
      Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
      Me.but_OKundWeiter = New System.Windows.Forms.Button
      Me.but_loeschen = New System.Windows.Forms.Button
      Me.lbl_LoeschFrage = New System.Windows.Forms.Label
      Me.Button1 = New System.Windows.Forms.Button
      Me.but_Abbrechen = New System.Windows.Forms.Button
      Me.but_OK = New System.Windows.Forms.Button
      Me.Panel2 = New System.Windows.Forms.Panel
      Me.Panel1.SuspendLayout()
      Me.GroupBox2.SuspendLayout()
      Me.Panel_Ausgabe.SuspendLayout()
      Me.GroupBox1.SuspendLayout()
      Me.Panel2.SuspendLayout()
      Me.SuspendLayout()
      '
      'txt_Geschaeft
      '
      Me.txt_Geschaeft.BackColor = System.Drawing.SystemColors.Window
      Me.txt_Geschaeft.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txt_Geschaeft.Location = New System.Drawing.Point(112, 327)
      Me.txt_Geschaeft.Name = "txt_Geschaeft"
      Me.txt_Geschaeft.Size = New System.Drawing.Size(416, 21)
      Me.txt_Geschaeft.TabIndex = 4
      '
      'Panel1
      '
      Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.Panel1.AutoScroll = True
      Me.Panel1.Controls.Add(Me.GroupBox2)
      Me.Panel1.Controls.Add(Me.Panel_Ausgabe)
      Me.Panel1.Controls.Add(Me.lbl_EA)
      Me.Panel1.Controls.Add(Me.Rad_Einnahme)
      Me.Panel1.Controls.Add(Me.Rad_Ausgabe)
      Me.Panel1.Location = New System.Drawing.Point(0, 1)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(560, 591)
      Me.Panel1.TabIndex = 112
      '
      'GroupBox2
      '
      Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
      Me.GroupBox2.Controls.Add(Me.Label3)
      Me.GroupBox2.Controls.Add(Me.comiPers)
      Me.GroupBox2.Controls.Add(Me.Label10)
      Me.GroupBox2.Controls.Add(Me.Label9)
      Me.GroupBox2.Controls.Add(Me.LiB_Art)
      Me.GroupBox2.Controls.Add(Me.Lib_Kategorie)
      Me.GroupBox2.Controls.Add(Me.But_InfoPausch)
      Me.GroupBox2.Controls.Add(Me.txt_Geschaeft)
      Me.GroupBox2.Controls.Add(Me.lbl_Betrag)
      Me.GroupBox2.Controls.Add(Me.Label5)
      Me.GroupBox2.Controls.Add(Me.Label8)
      Me.GroupBox2.Controls.Add(Me.com_Zahlungsart)
      Me.GroupBox2.Controls.Add(Me.DTP_Datum)
      Me.GroupBox2.Controls.Add(Me.txt_Bezeichnung)
      Me.GroupBox2.Controls.Add(Me.Label2)
      Me.GroupBox2.Controls.Add(Me.txtwBetrag)
      Me.GroupBox2.Controls.Add(Me.lbl_Geschaeft)
      Me.GroupBox2.Controls.Add(Me.chk_keinDSchnittRechnen)
      Me.GroupBox2.Controls.Add(Me.Label1)
      Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.GroupBox2.Location = New System.Drawing.Point(13, 34)
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.Size = New System.Drawing.Size(536, 460)
      Me.GroupBox2.TabIndex = 0
      Me.GroupBox2.TabStop = False
      '
      'Label3
      '
      Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.Location = New System.Drawing.Point(8, 401)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(48, 20)
      Me.Label3.TabIndex = 176
      Me.Label3.Text = "wer?"
      Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'comiPers
      '
      Me.comiPers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.comiPers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.comiPers.FormattingEnabled = True
      Me.comiPers.Location = New System.Drawing.Point(112, 401)
      Me.comiPers.Name = "comiPers"
      Me.comiPers.Size = New System.Drawing.Size(192, 23)
      Me.comiPers.TabIndex = 7
      '
      'Label10
      '
      Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label10.ForeColor = System.Drawing.Color.Navy
      Me.Label10.Location = New System.Drawing.Point(312, 16)
      Me.Label10.Name = "Label10"
      Me.Label10.Size = New System.Drawing.Size(87, 20)
      Me.Label10.TabIndex = 173
      Me.Label10.Text = "Bezeichnung"
      Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label9
      '
      Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label9.Location = New System.Drawing.Point(109, 16)
      Me.Label9.Name = "Label9"
      Me.Label9.Size = New System.Drawing.Size(72, 20)
      Me.Label9.TabIndex = 172
      Me.Label9.Text = "Kategorie"
      Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'LiB_Art
      '
      Me.LiB_Art.BackColor = System.Drawing.Color.WhiteSmoke
      Me.LiB_Art.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.LiB_Art.ForeColor = System.Drawing.SystemColors.ControlText
      Me.LiB_Art.ItemHeight = 15
      Me.LiB_Art.Location = New System.Drawing.Point(312, 40)
      Me.LiB_Art.Name = "LiB_Art"
      Me.LiB_Art.Size = New System.Drawing.Size(216, 229)
      Me.LiB_Art.TabIndex = 1
      '
      'Lib_Kategorie
      '
      Me.Lib_Kategorie.BackColor = System.Drawing.Color.WhiteSmoke
      Me.Lib_Kategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Lib_Kategorie.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Lib_Kategorie.ItemHeight = 15
      Me.Lib_Kategorie.Location = New System.Drawing.Point(112, 39)
      Me.Lib_Kategorie.Name = "Lib_Kategorie"
      Me.Lib_Kategorie.Size = New System.Drawing.Size(192, 229)
      Me.Lib_Kategorie.TabIndex = 0
      '
      'But_InfoPausch
      '
      Me.But_InfoPausch.Cursor = System.Windows.Forms.Cursors.Hand
      Me.But_InfoPausch.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.But_InfoPausch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.But_InfoPausch.Location = New System.Drawing.Point(427, 428)
      Me.But_InfoPausch.Name = "But_InfoPausch"
      Me.But_InfoPausch.Size = New System.Drawing.Size(23, 23)
      Me.But_InfoPausch.TabIndex = 9
      Me.But_InfoPausch.TabStop = False
      Me.But_InfoPausch.Text = "i"
      '
      'lbl_Betrag
      '
      Me.lbl_Betrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Betrag.Location = New System.Drawing.Point(8, 303)
      Me.lbl_Betrag.Name = "lbl_Betrag"
      Me.lbl_Betrag.Size = New System.Drawing.Size(98, 20)
      Me.lbl_Betrag.TabIndex = 121
      Me.lbl_Betrag.Text = "Betrag / Preis"
      Me.lbl_Betrag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label5
      '
      Me.Label5.BackColor = System.Drawing.Color.Transparent
      Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.ForeColor = System.Drawing.Color.Navy
      Me.Label5.Location = New System.Drawing.Point(8, 279)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(88, 20)
      Me.Label5.TabIndex = 163
      Me.Label5.Text = "Bezeichnung"
      Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label8
      '
      Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label8.Location = New System.Drawing.Point(8, 351)
      Me.Label8.Name = "Label8"
      Me.Label8.Size = New System.Drawing.Size(80, 20)
      Me.Label8.TabIndex = 128
      Me.Label8.Text = "Zahlungsart"
      Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'com_Zahlungsart
      '
      Me.com_Zahlungsart.BackColor = System.Drawing.SystemColors.Window
      Me.com_Zahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
      Me.com_Zahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.com_Zahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.com_Zahlungsart.Location = New System.Drawing.Point(112, 351)
      Me.com_Zahlungsart.Name = "com_Zahlungsart"
      Me.com_Zahlungsart.Size = New System.Drawing.Size(128, 23)
      Me.com_Zahlungsart.TabIndex = 5
      '
      'DTP_Datum
      '
      Me.DTP_Datum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.DTP_Datum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.DTP_Datum.Location = New System.Drawing.Point(112, 377)
      Me.DTP_Datum.Name = "DTP_Datum"
      Me.DTP_Datum.Size = New System.Drawing.Size(128, 21)
      Me.DTP_Datum.TabIndex = 6
      '
      'txt_Bezeichnung
      '
      Me.txt_Bezeichnung.BackColor = System.Drawing.SystemColors.Window
      Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txt_Bezeichnung.Location = New System.Drawing.Point(112, 279)
      Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
      Me.txt_Bezeichnung.Size = New System.Drawing.Size(416, 21)
      Me.txt_Bezeichnung.TabIndex = 2
      '
      'Label2
      '
      Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.Location = New System.Drawing.Point(8, 377)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(72, 20)
      Me.Label2.TabIndex = 165
      Me.Label2.Text = "Datum"
      Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'txtwBetrag
      '
      Me.txtwBetrag.BackColor = System.Drawing.SystemColors.Window
      Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtwBetrag.Location = New System.Drawing.Point(112, 303)
      Me.txtwBetrag.Name = "txtwBetrag"
      Me.txtwBetrag.Size = New System.Drawing.Size(112, 21)
      Me.txtwBetrag.TabIndex = 3
      Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lbl_Geschaeft
      '
      Me.lbl_Geschaeft.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.lbl_Geschaeft.Location = New System.Drawing.Point(8, 327)
      Me.lbl_Geschaeft.Name = "lbl_Geschaeft"
      Me.lbl_Geschaeft.Size = New System.Drawing.Size(80, 20)
      Me.lbl_Geschaeft.TabIndex = 139
      Me.lbl_Geschaeft.Text = "an / Geschäft"
      Me.lbl_Geschaeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'chk_keinDSchnittRechnen
      '
      Me.chk_keinDSchnittRechnen.Cursor = System.Windows.Forms.Cursors.Hand
      Me.chk_keinDSchnittRechnen.Location = New System.Drawing.Point(112, 428)
      Me.chk_keinDSchnittRechnen.Name = "chk_keinDSchnittRechnen"
      Me.chk_keinDSchnittRechnen.Size = New System.Drawing.Size(320, 24)
      Me.chk_keinDSchnittRechnen.TabIndex = 8
      Me.chk_keinDSchnittRechnen.Text = "nicht bei Durchschnittsbetragsberechnung berücksichtigen"
      '
      'Label1
      '
      Me.Label1.BackColor = System.Drawing.SystemColors.Control
      Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.Label1.Location = New System.Drawing.Point(312, 265)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(216, 21)
      Me.Label1.TabIndex = 174
      Me.Label1.Text = "v                                                                v"
      '
      'Panel_Ausgabe
      '
      Me.Panel_Ausgabe.Controls.Add(Me.GroupBox1)
      Me.Panel_Ausgabe.Location = New System.Drawing.Point(5, 500)
      Me.Panel_Ausgabe.Name = "Panel_Ausgabe"
      Me.Panel_Ausgabe.Size = New System.Drawing.Size(552, 88)
      Me.Panel_Ausgabe.TabIndex = 1
      '
      'GroupBox1
      '
      Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
      Me.GroupBox1.Controls.Add(Me.chk_Steuerrelevant)
      Me.GroupBox1.Controls.Add(Me.Label11)
      Me.GroupBox1.Controls.Add(Me.txtbGewLstMon)
      Me.GroupBox1.Controls.Add(Me.Label6)
      Me.GroupBox1.Controls.Add(Me.Label7)
      Me.GroupBox1.Controls.Add(Me.but_GewLst24)
      Me.GroupBox1.Controls.Add(Me.txtdGewLst)
      Me.GroupBox1.Controls.Add(Me.chk_Anschaffung)
      Me.GroupBox1.Controls.Add(Me.chk_Hausrat)
      Me.GroupBox1.Controls.Add(Me.but_InfoGewaehrleistung)
      Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(536, 80)
      Me.GroupBox1.TabIndex = 0
      Me.GroupBox1.TabStop = False
      '
      'chk_Steuerrelevant
      '
      Me.chk_Steuerrelevant.Cursor = System.Windows.Forms.Cursors.Hand
      Me.chk_Steuerrelevant.Location = New System.Drawing.Point(288, 16)
      Me.chk_Steuerrelevant.Name = "chk_Steuerrelevant"
      Me.chk_Steuerrelevant.Size = New System.Drawing.Size(104, 24)
      Me.chk_Steuerrelevant.TabIndex = 2
      Me.chk_Steuerrelevant.Text = "steuerrelevant"
      '
      'Label11
      '
      Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label11.Location = New System.Drawing.Point(256, 48)
      Me.Label11.Name = "Label11"
      Me.Label11.Size = New System.Drawing.Size(24, 20)
      Me.Label11.TabIndex = 156
      Me.Label11.Text = "bis"
      Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'txtbGewLstMon
      '
      Me.txtbGewLstMon.BackColor = System.Drawing.SystemColors.Window
      Me.txtbGewLstMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtbGewLstMon.Location = New System.Drawing.Point(112, 48)
      Me.txtbGewLstMon.Name = "txtbGewLstMon"
      Me.txtbGewLstMon.Size = New System.Drawing.Size(56, 21)
      Me.txtbGewLstMon.TabIndex = 3
      Me.txtbGewLstMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'Label6
      '
      Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.Location = New System.Drawing.Point(8, 48)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(96, 20)
      Me.Label6.TabIndex = 142
      Me.Label6.Text = "Gewährleistung"
      Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label7
      '
      Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label7.Location = New System.Drawing.Point(168, 48)
      Me.Label7.Name = "Label7"
      Me.Label7.Size = New System.Drawing.Size(48, 20)
      Me.Label7.TabIndex = 4
      Me.Label7.Text = "Monate"
      Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'but_GewLst24
      '
      Me.but_GewLst24.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_GewLst24.Location = New System.Drawing.Point(216, 48)
      Me.but_GewLst24.Name = "but_GewLst24"
      Me.but_GewLst24.Size = New System.Drawing.Size(32, 23)
      Me.but_GewLst24.TabIndex = 1
      Me.but_GewLst24.TabStop = False
      Me.but_GewLst24.Text = "24"
      '
      'txtdGewLst
      '
      Me.txtdGewLst.BackColor = System.Drawing.SystemColors.Control
      Me.txtdGewLst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtdGewLst.Location = New System.Drawing.Point(288, 48)
      Me.txtdGewLst.Name = "txtdGewLst"
      Me.txtdGewLst.ReadOnly = True
      Me.txtdGewLst.Size = New System.Drawing.Size(80, 21)
      Me.txtdGewLst.TabIndex = 150
      Me.txtdGewLst.TabStop = False
      Me.txtdGewLst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'chk_Anschaffung
      '
      Me.chk_Anschaffung.Cursor = System.Windows.Forms.Cursors.Hand
      Me.chk_Anschaffung.Location = New System.Drawing.Point(112, 16)
      Me.chk_Anschaffung.Name = "chk_Anschaffung"
      Me.chk_Anschaffung.Size = New System.Drawing.Size(88, 24)
      Me.chk_Anschaffung.TabIndex = 0
      Me.chk_Anschaffung.Text = "Anschaffung"
      '
      'chk_Hausrat
      '
      Me.chk_Hausrat.Cursor = System.Windows.Forms.Cursors.Hand
      Me.chk_Hausrat.Location = New System.Drawing.Point(216, 16)
      Me.chk_Hausrat.Name = "chk_Hausrat"
      Me.chk_Hausrat.Size = New System.Drawing.Size(64, 24)
      Me.chk_Hausrat.TabIndex = 1
      Me.chk_Hausrat.Text = "Hausrat"
      '
      'but_InfoGewaehrleistung
      '
      Me.but_InfoGewaehrleistung.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_InfoGewaehrleistung.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.but_InfoGewaehrleistung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.but_InfoGewaehrleistung.Location = New System.Drawing.Point(376, 48)
      Me.but_InfoGewaehrleistung.Name = "but_InfoGewaehrleistung"
      Me.but_InfoGewaehrleistung.Size = New System.Drawing.Size(23, 23)
      Me.but_InfoGewaehrleistung.TabIndex = 136
      Me.but_InfoGewaehrleistung.TabStop = False
      Me.but_InfoGewaehrleistung.Text = "i"
      '
      'lbl_EA
      '
      Me.lbl_EA.BackColor = System.Drawing.Color.MistyRose
      Me.lbl_EA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.lbl_EA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_EA.Location = New System.Drawing.Point(125, 9)
      Me.lbl_EA.Name = "lbl_EA"
      Me.lbl_EA.Size = New System.Drawing.Size(128, 23)
      Me.lbl_EA.TabIndex = 109
      Me.lbl_EA.Text = "Ausgabe"
      Me.lbl_EA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Rad_Einnahme
      '
      Me.Rad_Einnahme.Appearance = System.Windows.Forms.Appearance.Button
      Me.Rad_Einnahme.BackColor = System.Drawing.Color.Transparent
      Me.Rad_Einnahme.Cursor = System.Windows.Forms.Cursors.Hand
      Me.Rad_Einnahme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Rad_Einnahme.Location = New System.Drawing.Point(261, 9)
      Me.Rad_Einnahme.Name = "Rad_Einnahme"
      Me.Rad_Einnahme.Size = New System.Drawing.Size(72, 24)
      Me.Rad_Einnahme.TabIndex = 1
      Me.Rad_Einnahme.Text = "Einnahme"
      Me.Rad_Einnahme.UseVisualStyleBackColor = False
      '
      'Rad_Ausgabe
      '
      Me.Rad_Ausgabe.Appearance = System.Windows.Forms.Appearance.Button
      Me.Rad_Ausgabe.BackColor = System.Drawing.Color.Transparent
      Me.Rad_Ausgabe.Checked = True
      Me.Rad_Ausgabe.Cursor = System.Windows.Forms.Cursors.Hand
      Me.Rad_Ausgabe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Rad_Ausgabe.Location = New System.Drawing.Point(333, 9)
      Me.Rad_Ausgabe.Name = "Rad_Ausgabe"
      Me.Rad_Ausgabe.Size = New System.Drawing.Size(72, 24)
      Me.Rad_Ausgabe.TabIndex = 2
      Me.Rad_Ausgabe.TabStop = True
      Me.Rad_Ausgabe.Text = "Ausgabe"
      Me.Rad_Ausgabe.UseVisualStyleBackColor = False
      '
      'OleDbDeleteCommand1
      '
      Me.OleDbDeleteCommand1.CommandText = resources.GetString("OleDbDeleteCommand1.CommandText")
      Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("byt_GarantieMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "byt_GarantieMon", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param3", System.Data.OleDb.OleDbType.[Decimal], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("byt_GewLstMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "byt_GewLstMon", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param5", System.Data.OleDb.OleDbType.[Decimal], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("dat_Datum", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_Datum", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param7", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("dat_Garantie", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_Garantie", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param9", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("dat_GewLst", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_GewLst", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param11", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("jn__Anschaffung", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__Anschaffung", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("jn__EinAus", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__EinAus", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("jn__Hausrat", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__Hausrat", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("jn__keinDSchnittRechnen", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__keinDSchnittRechnen", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("txt_Bezeichnung", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Bezeichnung", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param17", System.Data.OleDb.OleDbType.VarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("txt_Geschaeft", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Geschaeft", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param19", System.Data.OleDb.OleDbType.VarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("txt_Kategorie", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Kategorie", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param21", System.Data.OleDb.OleDbType.VarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("txt_Zahlungsart", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Zahlungsart", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param23", System.Data.OleDb.OleDbType.VarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("wae_Betrag", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wae_Betrag", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param25", System.Data.OleDb.OleDbType.[Decimal], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing)})
      '
      'OleDbDataAdapter1
      '
      Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
      Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
      Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
      Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EinAusUnreg", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("byt_GarantieMon", "byt_GarantieMon"), New System.Data.Common.DataColumnMapping("byt_GewLstMon", "byt_GewLstMon"), New System.Data.Common.DataColumnMapping("dat_Datum", "dat_Datum"), New System.Data.Common.DataColumnMapping("dat_Garantie", "dat_Garantie"), New System.Data.Common.DataColumnMapping("dat_GewLst", "dat_GewLst"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("jn__Anschaffung", "jn__Anschaffung"), New System.Data.Common.DataColumnMapping("jn__EinAus", "jn__EinAus"), New System.Data.Common.DataColumnMapping("jn__Hausrat", "jn__Hausrat"), New System.Data.Common.DataColumnMapping("jn__keinDSchnittRechnen", "jn__keinDSchnittRechnen"), New System.Data.Common.DataColumnMapping("txt_Bezeichnung", "txt_Bezeichnung"), New System.Data.Common.DataColumnMapping("txt_Geschaeft", "txt_Geschaeft"), New System.Data.Common.DataColumnMapping("txt_Kategorie", "txt_Kategorie"), New System.Data.Common.DataColumnMapping("txt_Zahlungsart", "txt_Zahlungsart"), New System.Data.Common.DataColumnMapping("wae_Betrag", "wae_Betrag")})})
      Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
      '
      'OleDbInsertCommand1
      '
      Me.OleDbInsertCommand1.CommandText = resources.GetString("OleDbInsertCommand1.CommandText")
      Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("byt_GarantieMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, "byt_GarantieMon"), New System.Data.OleDb.OleDbParameter("byt_GewLstMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, "byt_GewLstMon"), New System.Data.OleDb.OleDbParameter("dat_Datum", System.Data.OleDb.OleDbType.DBDate, 0, "dat_Datum"), New System.Data.OleDb.OleDbParameter("dat_Garantie", System.Data.OleDb.OleDbType.DBDate, 0, "dat_Garantie"), New System.Data.OleDb.OleDbParameter("dat_GewLst", System.Data.OleDb.OleDbType.DBDate, 0, "dat_GewLst"), New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.Guid, 0, "ID"), New System.Data.OleDb.OleDbParameter("jn__Anschaffung", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__Anschaffung"), New System.Data.OleDb.OleDbParameter("jn__EinAus", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__EinAus"), New System.Data.OleDb.OleDbParameter("jn__Hausrat", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__Hausrat"), New System.Data.OleDb.OleDbParameter("jn__keinDSchnittRechnen", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__keinDSchnittRechnen"), New System.Data.OleDb.OleDbParameter("txt_Bezeichnung", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Bezeichnung"), New System.Data.OleDb.OleDbParameter("txt_Geschaeft", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Geschaeft"), New System.Data.OleDb.OleDbParameter("txt_Kategorie", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Kategorie"), New System.Data.OleDb.OleDbParameter("txt_Zahlungsart", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Zahlungsart"), New System.Data.OleDb.OleDbParameter("wae_Betrag", System.Data.OleDb.OleDbType.Currency, 0, "wae_Betrag")})
      '
      'OleDbSelectCommand1
      '
      Me.OleDbSelectCommand1.CommandText = resources.GetString("OleDbSelectCommand1.CommandText")
      '
      'OleDbUpdateCommand1
      '
      Me.OleDbUpdateCommand1.CommandText = resources.GetString("OleDbUpdateCommand1.CommandText")
      Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("byt_GarantieMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, "byt_GarantieMon"), New System.Data.OleDb.OleDbParameter("byt_GewLstMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, "byt_GewLstMon"), New System.Data.OleDb.OleDbParameter("dat_Datum", System.Data.OleDb.OleDbType.DBDate, 0, "dat_Datum"), New System.Data.OleDb.OleDbParameter("dat_Garantie", System.Data.OleDb.OleDbType.DBDate, 0, "dat_Garantie"), New System.Data.OleDb.OleDbParameter("dat_GewLst", System.Data.OleDb.OleDbType.DBDate, 0, "dat_GewLst"), New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.Guid, 0, "ID"), New System.Data.OleDb.OleDbParameter("jn__Anschaffung", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__Anschaffung"), New System.Data.OleDb.OleDbParameter("jn__EinAus", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__EinAus"), New System.Data.OleDb.OleDbParameter("jn__Hausrat", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__Hausrat"), New System.Data.OleDb.OleDbParameter("jn__keinDSchnittRechnen", System.Data.OleDb.OleDbType.[Boolean], 2, "jn__keinDSchnittRechnen"), New System.Data.OleDb.OleDbParameter("txt_Bezeichnung", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Bezeichnung"), New System.Data.OleDb.OleDbParameter("txt_Geschaeft", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Geschaeft"), New System.Data.OleDb.OleDbParameter("txt_Kategorie", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Kategorie"), New System.Data.OleDb.OleDbParameter("txt_Zahlungsart", System.Data.OleDb.OleDbType.VarWChar, 50, "txt_Zahlungsart"), New System.Data.OleDb.OleDbParameter("wae_Betrag", System.Data.OleDb.OleDbType.Currency, 0, "wae_Betrag"), New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_byt_GarantieMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "byt_GarantieMon", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_byt_GarantieMon1", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "byt_GarantieMon", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_byt_GewLstMon", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "byt_GewLstMon", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_byt_GewLstMon1", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "byt_GewLstMon", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_dat_Datum", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_Datum", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_dat_Datum1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_Datum", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_dat_Garantie", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_Garantie", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_dat_Garantie1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_Garantie", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_dat_GewLst", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_GewLst", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_dat_GewLst1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "dat_GewLst", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_jn__Anschaffung", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__Anschaffung", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_jn__EinAus", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__EinAus", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_jn__Hausrat", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__Hausrat", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_jn__keinDSchnittRechnen", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "jn__keinDSchnittRechnen", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Bezeichnung", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Bezeichnung", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Bezeichnung1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Bezeichnung", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Geschaeft", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Geschaeft", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Geschaeft1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Geschaeft", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Kategorie", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Kategorie", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Kategorie1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Kategorie", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Zahlungsart", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Zahlungsart", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_txt_Zahlungsart1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "txt_Zahlungsart", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_wae_Betrag", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wae_Betrag", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_wae_Betrag1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wae_Betrag", System.Data.DataRowVersion.Original, Nothing)})
      '
      'but_OKundWeiter
      '
      Me.but_OKundWeiter.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_OKundWeiter.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.but_OKundWeiter.Location = New System.Drawing.Point(301, 6)
      Me.but_OKundWeiter.Name = "but_OKundWeiter"
      Me.but_OKundWeiter.Size = New System.Drawing.Size(89, 23)
      Me.but_OKundWeiter.TabIndex = 3
      Me.but_OKundWeiter.Text = "OK und weiter.."
      '
      'but_loeschen
      '
      Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_loeschen.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.but_loeschen.Location = New System.Drawing.Point(6, 6)
      Me.but_loeschen.Name = "but_loeschen"
      Me.but_loeschen.Size = New System.Drawing.Size(88, 23)
      Me.but_loeschen.TabIndex = 5
      Me.but_loeschen.TabStop = False
      Me.but_loeschen.Text = "Löschen"
      '
      'lbl_LoeschFrage
      '
      Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lbl_LoeschFrage.Location = New System.Drawing.Point(239, 6)
      Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
      Me.lbl_LoeschFrage.Size = New System.Drawing.Size(142, 23)
      Me.lbl_LoeschFrage.TabIndex = 107
      Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
      Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.lbl_LoeschFrage.Visible = False
      '
      'Button1
      '
      Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
      Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Button1.Location = New System.Drawing.Point(102, 6)
      Me.Button1.Name = "Button1"
      Me.Button1.Size = New System.Drawing.Size(80, 23)
      Me.Button1.TabIndex = 6
      Me.Button1.TabStop = False
      Me.Button1.Text = "Hilfe"
      Me.Button1.Visible = False
      '
      'but_Abbrechen
      '
      Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.but_Abbrechen.Location = New System.Drawing.Point(474, 6)
      Me.but_Abbrechen.Name = "but_Abbrechen"
      Me.but_Abbrechen.Size = New System.Drawing.Size(80, 23)
      Me.but_Abbrechen.TabIndex = 4
      Me.but_Abbrechen.Text = "Abbrechen"
      '
      'but_OK
      '
      Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.but_OK.Location = New System.Drawing.Point(396, 6)
      Me.but_OK.Name = "but_OK"
      Me.but_OK.Size = New System.Drawing.Size(72, 23)
      Me.but_OK.TabIndex = 3
      Me.but_OK.Text = "OK"
      '
      'Panel2
      '
      Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.Panel2.Controls.Add(Me.but_loeschen)
      Me.Panel2.Controls.Add(Me.but_OKundWeiter)
      Me.Panel2.Controls.Add(Me.lbl_LoeschFrage)
      Me.Panel2.Controls.Add(Me.Button1)
      Me.Panel2.Controls.Add(Me.but_Abbrechen)
      Me.Panel2.Controls.Add(Me.but_OK)
      Me.Panel2.Location = New System.Drawing.Point(0, 594)
      Me.Panel2.Name = "Panel2"
      Me.Panel2.Size = New System.Drawing.Size(560, 35)
      Me.Panel2.TabIndex = 113
      '
      'Form_HHEinAusDialog
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(562, 630)
      Me.Controls.Add(Me.Panel1)
      Me.Controls.Add(Me.Panel2)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "Form_HHEinAusDialog"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
      Me.Text = "Haushaltsbuch"
      Me.Panel1.ResumeLayout(False)
      Me.GroupBox2.ResumeLayout(False)
      Me.GroupBox2.PerformLayout()
      Me.Panel_Ausgabe.ResumeLayout(False)
      Me.GroupBox1.ResumeLayout(False)
      Me.GroupBox1.PerformLayout()
      Me.Panel2.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents txt_Geschaeft As System.Windows.Forms.TextBox
   Friend WithEvents Panel1 As System.Windows.Forms.Panel
   Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents comiPers As System.Windows.Forms.ComboBox
   Friend WithEvents Label10 As System.Windows.Forms.Label
   Friend WithEvents Label9 As System.Windows.Forms.Label
   Friend WithEvents LiB_Art As System.Windows.Forms.ListBox
   Friend WithEvents Lib_Kategorie As System.Windows.Forms.ListBox
   Friend WithEvents But_InfoPausch As System.Windows.Forms.Button
   Friend WithEvents lbl_Betrag As System.Windows.Forms.Label
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents Label8 As System.Windows.Forms.Label
   Friend WithEvents com_Zahlungsart As System.Windows.Forms.ComboBox
   Friend WithEvents DTP_Datum As System.Windows.Forms.DateTimePicker
   Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
   Friend WithEvents lbl_Geschaeft As System.Windows.Forms.Label
   Friend WithEvents chk_keinDSchnittRechnen As System.Windows.Forms.CheckBox
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents Panel_Ausgabe As System.Windows.Forms.Panel
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents chk_Steuerrelevant As System.Windows.Forms.CheckBox
   Friend WithEvents Label11 As System.Windows.Forms.Label
   Friend WithEvents txtbGewLstMon As System.Windows.Forms.TextBox
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Friend WithEvents Label7 As System.Windows.Forms.Label
   Friend WithEvents but_GewLst24 As System.Windows.Forms.Button
   Friend WithEvents txtdGewLst As System.Windows.Forms.TextBox
   Friend WithEvents chk_Anschaffung As System.Windows.Forms.CheckBox
   Friend WithEvents chk_Hausrat As System.Windows.Forms.CheckBox
   Friend WithEvents but_InfoGewaehrleistung As System.Windows.Forms.Button
   Friend WithEvents lbl_EA As System.Windows.Forms.Label
   Friend WithEvents Rad_Einnahme As System.Windows.Forms.RadioButton
   Friend WithEvents Rad_Ausgabe As System.Windows.Forms.RadioButton
   Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
   Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
   Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
   Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
   Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
   Friend WithEvents but_OKundWeiter As System.Windows.Forms.Button
   Friend WithEvents but_loeschen As System.Windows.Forms.Button
   Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
   Friend WithEvents Button1 As System.Windows.Forms.Button
   Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
   Friend WithEvents but_OK As System.Windows.Forms.Button
   Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
