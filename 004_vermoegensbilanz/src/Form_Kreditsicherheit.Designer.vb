<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kreditsicherheit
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.lbl_Kreditbezeichnung = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_Kreditvertragsnummer = New System.Windows.Forms.Label
        Me.lbl_Kreditgebername = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.comiSicherungsart = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl_Si4 = New System.Windows.Forms.Label
        Me.lbl_Si2 = New System.Windows.Forms.Label
        Me.lbl_Si1 = New System.Windows.Forms.Label
        Me.but_SicherheitWaehlen = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_sText = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblwSi3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtdVertragsdatum = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.but_GSwaehlen = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.but_WahlLoeschen = New System.Windows.Forms.Button
        Me.Lbl_Si5 = New System.Windows.Forms.Label
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 460)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Kredit / Darlehen"
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.Location = New System.Drawing.Point(202, 389)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 6
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Kreditbezeichnung
        '
        Me.lbl_Kreditbezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Kreditbezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kreditbezeichnung.Location = New System.Drawing.Point(202, 457)
        Me.lbl_Kreditbezeichnung.Name = "lbl_Kreditbezeichnung"
        Me.lbl_Kreditbezeichnung.Size = New System.Drawing.Size(250, 21)
        Me.lbl_Kreditbezeichnung.TabIndex = 2
        Me.lbl_Kreditbezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 481)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Nr."
        '
        'lbl_Kreditvertragsnummer
        '
        Me.lbl_Kreditvertragsnummer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Kreditvertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kreditvertragsnummer.Location = New System.Drawing.Point(202, 478)
        Me.lbl_Kreditvertragsnummer.Name = "lbl_Kreditvertragsnummer"
        Me.lbl_Kreditvertragsnummer.Size = New System.Drawing.Size(250, 21)
        Me.lbl_Kreditvertragsnummer.TabIndex = 4
        Me.lbl_Kreditvertragsnummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Kreditgebername
        '
        Me.lbl_Kreditgebername.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Kreditgebername.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kreditgebername.Location = New System.Drawing.Point(202, 499)
        Me.lbl_Kreditgebername.Name = "lbl_Kreditgebername"
        Me.lbl_Kreditgebername.Size = New System.Drawing.Size(250, 21)
        Me.lbl_Kreditgebername.TabIndex = 6
        Me.lbl_Kreditgebername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 502)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "von"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 436)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 15)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Sicherheit für"
        '
        'comiSicherungsart
        '
        Me.comiSicherungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiSicherungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiSicherungsart.FormattingEnabled = True
        Me.comiSicherungsart.Items.AddRange(New Object() {"Abtretung still", "Abtretung offen", "Verpfändung", "Sicherungsübereignung mit Übergabe", "Sicherungsübereignung ohne Übergabe"})
        Me.comiSicherungsart.Location = New System.Drawing.Point(202, 321)
        Me.comiSicherungsart.MaxDropDownItems = 20
        Me.comiSicherungsart.Name = "comiSicherungsart"
        Me.comiSicherungsart.Size = New System.Drawing.Size(263, 23)
        Me.comiSicherungsart.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 324)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(159, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Sicherungsart"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 393)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(159, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Betrag, Höchstbetrag"
        '
        'lbl_Si4
        '
        Me.lbl_Si4.BackColor = System.Drawing.Color.White
        Me.lbl_Si4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Si4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Si4.Location = New System.Drawing.Point(203, 105)
        Me.lbl_Si4.Name = "lbl_Si4"
        Me.lbl_Si4.Size = New System.Drawing.Size(262, 21)
        Me.lbl_Si4.TabIndex = 19
        Me.lbl_Si4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Si2
        '
        Me.lbl_Si2.BackColor = System.Drawing.Color.White
        Me.lbl_Si2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Si2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Si2.Location = New System.Drawing.Point(203, 63)
        Me.lbl_Si2.Name = "lbl_Si2"
        Me.lbl_Si2.Size = New System.Drawing.Size(262, 21)
        Me.lbl_Si2.TabIndex = 17
        Me.lbl_Si2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Si1
        '
        Me.lbl_Si1.BackColor = System.Drawing.Color.White
        Me.lbl_Si1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Si1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Si1.Location = New System.Drawing.Point(203, 42)
        Me.lbl_Si1.Name = "lbl_Si1"
        Me.lbl_Si1.Size = New System.Drawing.Size(262, 21)
        Me.lbl_Si1.TabIndex = 15
        Me.lbl_Si1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_SicherheitWaehlen
        '
        Me.but_SicherheitWaehlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SicherheitWaehlen.Location = New System.Drawing.Point(14, 42)
        Me.but_SicherheitWaehlen.Name = "but_SicherheitWaehlen"
        Me.but_SicherheitWaehlen.Size = New System.Drawing.Size(122, 40)
        Me.but_SicherheitWaehlen.TabIndex = 0
        Me.but_SicherheitWaehlen.Text = "eigenes Guthaben Vermögen"
        Me.but_SicherheitWaehlen.UseVisualStyleBackColor = True
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(399, 7)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 25)
        Me.but_abbrechen.TabIndex = 8
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(319, 7)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 25)
        Me.but_ok.TabIndex = 7
        Me.but_ok.Text = "&OK"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(187, 7)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 409
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(0, 534)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(486, 2)
        Me.Label14.TabIndex = 410
        '
        'txt_sText
        '
        Me.txt_sText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sText.Location = New System.Drawing.Point(202, 188)
        Me.txt_sText.MaxLength = 255
        Me.txt_sText.Multiline = True
        Me.txt_sText.Name = "txt_sText"
        Me.txt_sText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_sText.Size = New System.Drawing.Size(263, 102)
        Me.txt_sText.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(169, 46)
        Me.Label12.TabIndex = 416
        Me.Label12.Text = "Angaben zu sonstiger Sicherheit oder weitere Bemerkung zu obiger Sicherheit"
        '
        'lblwSi3
        '
        Me.lblwSi3.BackColor = System.Drawing.Color.White
        Me.lblwSi3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwSi3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwSi3.Location = New System.Drawing.Point(203, 84)
        Me.lblwSi3.Name = "lblwSi3"
        Me.lblwSi3.Size = New System.Drawing.Size(262, 21)
        Me.lblwSi3.TabIndex = 417
        Me.lblwSi3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 351)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 32)
        Me.Label2.TabIndex = 414
        Me.Label2.Text = "Datum Sicherungsvertrag, Zweckerklärung"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 261)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 29)
        Me.Label4.TabIndex = 418
        Me.Label4.Text = "z.B. Bürge, Drittsicherheit, Sicherungsgeber"
        '
        'txtdVertragsdatum
        '
        Me.txtdVertragsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsdatum.Location = New System.Drawing.Point(202, 350)
        Me.txtdVertragsdatum.Name = "txtdVertragsdatum"
        Me.txtdVertragsdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsdatum.TabIndex = 5
        Me.txtdVertragsdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(0, 424)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(486, 2)
        Me.Label11.TabIndex = 421
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(423, 20)
        Me.Label13.TabIndex = 422
        Me.Label13.Text = "Eigenes Guthaben, Geldanlagen, Vermögen"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(417, 20)
        Me.Label15.TabIndex = 423
        Me.Label15.Text = "Andere Sicherheiten (Bürgschaften, Sicherheiten anderer Personen)"
        '
        'but_GSwaehlen
        '
        Me.but_GSwaehlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_GSwaehlen.Location = New System.Drawing.Point(14, 86)
        Me.but_GSwaehlen.Name = "but_GSwaehlen"
        Me.but_GSwaehlen.Size = New System.Drawing.Size(122, 40)
        Me.but_GSwaehlen.TabIndex = 1
        Me.but_GSwaehlen.Text = "Grundpfandrechte eigener Immobilien"
        Me.but_GSwaehlen.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(0, 307)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(486, 2)
        Me.Label17.TabIndex = 425
        '
        'but_WahlLoeschen
        '
        Me.but_WahlLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlLoeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_WahlLoeschen.Location = New System.Drawing.Point(15, 129)
        Me.but_WahlLoeschen.Name = "but_WahlLoeschen"
        Me.but_WahlLoeschen.Size = New System.Drawing.Size(121, 21)
        Me.but_WahlLoeschen.TabIndex = 2
        Me.but_WahlLoeschen.Text = "Wahl löschen"
        Me.but_WahlLoeschen.UseVisualStyleBackColor = True
        '
        'Lbl_Si5
        '
        Me.Lbl_Si5.BackColor = System.Drawing.Color.White
        Me.Lbl_Si5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Si5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Si5.Location = New System.Drawing.Point(203, 126)
        Me.Lbl_Si5.Name = "Lbl_Si5"
        Me.Lbl_Si5.Size = New System.Drawing.Size(262, 21)
        Me.Lbl_Si5.TabIndex = 426
        Me.Lbl_Si5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(7, 7)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 427
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.but_abbrechen)
        Me.Panel1.Controls.Add(Me.but_Hilfe)
        Me.Panel1.Controls.Add(Me.lbl_LoeschFrage)
        Me.Panel1.Controls.Add(Me.but_ok)
        Me.Panel1.Location = New System.Drawing.Point(0, 536)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(486, 38)
        Me.Panel1.TabIndex = 428
        '
        'Form_Kreditsicherheit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(486, 575)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Lbl_Si5)
        Me.Controls.Add(Me.but_WahlLoeschen)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.but_GSwaehlen)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtdVertragsdatum)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblwSi3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txt_sText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.but_SicherheitWaehlen)
        Me.Controls.Add(Me.lbl_Si4)
        Me.Controls.Add(Me.lbl_Si2)
        Me.Controls.Add(Me.lbl_Si1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.comiSicherungsart)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl_Kreditgebername)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbl_Kreditvertragsnummer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_Kreditbezeichnung)
        Me.Controls.Add(Me.txtwBetrag)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "kreditsicherheit.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Kreditsicherheit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kreditsicherheit"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Kreditbezeichnung As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Kreditvertragsnummer As System.Windows.Forms.Label
    Friend WithEvents lbl_Kreditgebername As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents comiSicherungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Si4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Si2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Si1 As System.Windows.Forms.Label
    Friend WithEvents but_SicherheitWaehlen As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_sText As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblwSi3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtdVertragsdatum As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents but_GSwaehlen As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents but_WahlLoeschen As System.Windows.Forms.Button
    Friend WithEvents Lbl_Si5 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
