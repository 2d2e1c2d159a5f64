<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form_EinAusPauschDialog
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
        Me.but_InfoFaellig = New System.Windows.Forms.Button
        Me.DTP_Faellig = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComiKontoNr = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.comiZahlungsart = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.But_Hilfe = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.RaB_Einnahme = New System.Windows.Forms.RadioButton
        Me.RaB_Ausgabe = New System.Windows.Forms.RadioButton
        Me.txtwMonBetrag = New System.Windows.Forms.TextBox
        Me.lbl_EA = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.com_Bezeichnung = New System.Windows.Forms.ComboBox
        Me.comiKategorie = New System.Windows.Forms.ComboBox
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.comiPers = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'but_InfoFaellig
        '
        Me.but_InfoFaellig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoFaellig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoFaellig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoFaellig.Location = New System.Drawing.Point(280, 188)
        Me.but_InfoFaellig.Name = "but_InfoFaellig"
        Me.but_InfoFaellig.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoFaellig.TabIndex = 164
        Me.but_InfoFaellig.TabStop = False
        Me.but_InfoFaellig.Text = "i"
        '
        'DTP_Faellig
        '
        Me.DTP_Faellig.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Faellig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Faellig.Location = New System.Drawing.Point(147, 188)
        Me.DTP_Faellig.Name = "DTP_Faellig"
        Me.DTP_Faellig.Size = New System.Drawing.Size(128, 21)
        Me.DTP_Faellig.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(14, 249)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 163
        Me.Label9.Text = "Konto Nr."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiKontoNr
        '
        Me.ComiKontoNr.BackColor = System.Drawing.SystemColors.Window
        Me.ComiKontoNr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiKontoNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiKontoNr.DropDownWidth = 288
        Me.ComiKontoNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiKontoNr.Location = New System.Drawing.Point(147, 249)
        Me.ComiKontoNr.MaxDropDownItems = 10
        Me.ComiKontoNr.Name = "ComiKontoNr"
        Me.ComiKontoNr.Size = New System.Drawing.Size(154, 23)
        Me.ComiKontoNr.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(14, 221)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 162
        Me.Label8.Text = "Zahlungsart"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiZahlungsart
        '
        Me.comiZahlungsart.BackColor = System.Drawing.SystemColors.Window
        Me.comiZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiZahlungsart.Location = New System.Drawing.Point(147, 221)
        Me.comiZahlungsart.MaxDropDownItems = 10
        Me.comiZahlungsart.Name = "comiZahlungsart"
        Me.comiZahlungsart.Size = New System.Drawing.Size(154, 23)
        Me.comiZahlungsart.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 188)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "ein Fälligkeitsdatum"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'But_Hilfe
        '
        Me.But_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Hilfe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_Hilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Hilfe.Location = New System.Drawing.Point(109, 307)
        Me.But_Hilfe.Name = "But_Hilfe"
        Me.But_Hilfe.Size = New System.Drawing.Size(89, 23)
        Me.But_Hilfe.TabIndex = 11
        Me.But_Hilfe.TabStop = False
        Me.But_Hilfe.Text = "Hilfe"
        Me.But_Hilfe.Visible = False
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(12, 307)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(91, 23)
        Me.but_loeschen.TabIndex = 10
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(275, 307)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(88, 23)
        Me.but_OK.TabIndex = 8
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(366, 307)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(88, 23)
        Me.but_Abbrechen.TabIndex = 9
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(275, 283)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(177, 23)
        Me.lbl_LoeschFrage.TabIndex = 157
        Me.lbl_LoeschFrage.Text = "alles löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_LoeschFrage.Visible = False
        '
        'RaB_Einnahme
        '
        Me.RaB_Einnahme.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB_Einnahme.BackColor = System.Drawing.SystemColors.Control
        Me.RaB_Einnahme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RaB_Einnahme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_Einnahme.Location = New System.Drawing.Point(274, 45)
        Me.RaB_Einnahme.Name = "RaB_Einnahme"
        Me.RaB_Einnahme.Size = New System.Drawing.Size(78, 24)
        Me.RaB_Einnahme.TabIndex = 12
        Me.RaB_Einnahme.Text = "Einnahme"
        Me.RaB_Einnahme.UseVisualStyleBackColor = True
        '
        'RaB_Ausgabe
        '
        Me.RaB_Ausgabe.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB_Ausgabe.BackColor = System.Drawing.SystemColors.Control
        Me.RaB_Ausgabe.Checked = True
        Me.RaB_Ausgabe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RaB_Ausgabe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_Ausgabe.Location = New System.Drawing.Point(358, 45)
        Me.RaB_Ausgabe.Name = "RaB_Ausgabe"
        Me.RaB_Ausgabe.Size = New System.Drawing.Size(77, 24)
        Me.RaB_Ausgabe.TabIndex = 13
        Me.RaB_Ausgabe.TabStop = True
        Me.RaB_Ausgabe.Text = "Ausgabe"
        Me.RaB_Ausgabe.UseVisualStyleBackColor = True
        '
        'txtwMonBetrag
        '
        Me.txtwMonBetrag.BackColor = System.Drawing.SystemColors.Window
        Me.txtwMonBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwMonBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwMonBetrag.Location = New System.Drawing.Point(147, 160)
        Me.txtwMonBetrag.Name = "txtwMonBetrag"
        Me.txtwMonBetrag.Size = New System.Drawing.Size(110, 21)
        Me.txtwMonBetrag.TabIndex = 4
        Me.txtwMonBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_EA
        '
        Me.lbl_EA.BackColor = System.Drawing.Color.MistyRose
        Me.lbl_EA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EA.Location = New System.Drawing.Point(147, 46)
        Me.lbl_EA.Name = "lbl_EA"
        Me.lbl_EA.Size = New System.Drawing.Size(121, 23)
        Me.lbl_EA.TabIndex = 143
        Me.lbl_EA.Text = "Ausgabe"
        Me.lbl_EA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(14, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 20)
        Me.Label5.TabIndex = 151
        Me.Label5.Text = "Bezeichnung"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Kategorie"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 20)
        Me.Label3.TabIndex = 147
        Me.Label3.Text = "Betrag monatlich"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com_Bezeichnung
        '
        Me.com_Bezeichnung.BackColor = System.Drawing.SystemColors.Window
        Me.com_Bezeichnung.Cursor = System.Windows.Forms.Cursors.Default
        Me.com_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Bezeichnung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.com_Bezeichnung.Location = New System.Drawing.Point(147, 132)
        Me.com_Bezeichnung.MaxDropDownItems = 20
        Me.com_Bezeichnung.Name = "com_Bezeichnung"
        Me.com_Bezeichnung.Size = New System.Drawing.Size(288, 23)
        Me.com_Bezeichnung.TabIndex = 3
        '
        'comiKategorie
        '
        Me.comiKategorie.BackColor = System.Drawing.SystemColors.Window
        Me.comiKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKategorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiKategorie.Location = New System.Drawing.Point(147, 104)
        Me.comiKategorie.MaxDropDownItems = 20
        Me.comiKategorie.Name = "comiKategorie"
        Me.comiKategorie.Size = New System.Drawing.Size(288, 23)
        Me.comiKategorie.TabIndex = 2
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Uebs.BackColor = System.Drawing.Color.White
        Me.lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(466, 30)
        Me.lbl_Uebs.TabIndex = 142
        Me.lbl_Uebs.Text = " monatliche Durchschnittswerte variabler Einnahmen / Ausgaben"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(0, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(468, 2)
        Me.Label11.TabIndex = 565
        '
        'comiPers
        '
        Me.comiPers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiPers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiPers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiPers.Location = New System.Drawing.Point(147, 75)
        Me.comiPers.MaxDropDownItems = 10
        Me.comiPers.Name = "comiPers"
        Me.comiPers.Size = New System.Drawing.Size(288, 23)
        Me.comiPers.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 567
        Me.Label1.Text = "von"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_EinAusPauschDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 342)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.comiPers)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.but_InfoFaellig)
        Me.Controls.Add(Me.DTP_Faellig)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComiKontoNr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.comiZahlungsart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.But_Hilfe)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.RaB_Einnahme)
        Me.Controls.Add(Me.RaB_Ausgabe)
        Me.Controls.Add(Me.txtwMonBetrag)
        Me.Controls.Add(Me.lbl_EA)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.com_Bezeichnung)
        Me.Controls.Add(Me.comiKategorie)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_EinAusPauschDialog"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pauschalierte variable Einnahme / Ausgabe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_InfoFaellig As System.Windows.Forms.Button
    Friend WithEvents DTP_Faellig As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComiKontoNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comiZahlungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents But_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents RaB_Einnahme As System.Windows.Forms.RadioButton
    Friend WithEvents RaB_Ausgabe As System.Windows.Forms.RadioButton
    Friend WithEvents txtwMonBetrag As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EA As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents com_Bezeichnung As System.Windows.Forms.ComboBox
    Friend WithEvents comiKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents comiPers As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
