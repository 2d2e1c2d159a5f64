<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ereignis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Ereignis))
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComiPersNr = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.chk_Erledigt = New System.Windows.Forms.CheckBox
        Me.dtp_Datum = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Com_Ereignis = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Com_Aktion = New System.Windows.Forms.ComboBox
        Me.chk_Intern = New System.Windows.Forms.CheckBox
        Me.txt_sText = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Lbl_Verwendungszweck = New System.Windows.Forms.Label
        Me.dtp_Uhrzeit = New System.Windows.Forms.DateTimePicker
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelHeute = New System.Windows.Forms.Label
        Me.but_AnlassEinstellungen = New System.Windows.Forms.Button
        Me.but_AktionEinstellungen = New System.Windows.Forms.Button
        Me.but_Vertrag = New System.Windows.Forms.Button
        Me.LabelVwZweck = New System.Windows.Forms.Label
        Me.but_Datumeinfuegen = New System.Windows.Forms.Button
        Me.lblwBetrag = New System.Windows.Forms.Label
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Memo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.HideSelection = False
        Me.txt_Memo.Location = New System.Drawing.Point(121, 45)
        Me.txt_Memo.MaxLength = 0
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(551, 168)
        Me.txt_Memo.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Person"
        '
        'ComiPersNr
        '
        Me.ComiPersNr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiPersNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiPersNr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiPersNr.FormattingEnabled = True
        Me.ComiPersNr.Location = New System.Drawing.Point(133, 4)
        Me.ComiPersNr.Name = "ComiPersNr"
        Me.ComiPersNr.Size = New System.Drawing.Size(200, 21)
        Me.ComiPersNr.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 78)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Erledigung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wiederan" & _
            "lage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gesprächsergebnis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Historie" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "etc."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Termin"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Abbrechen.Location = New System.Drawing.Point(612, 465)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(87, 25)
        Me.but_Abbrechen.TabIndex = 13
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_Loeschen.Location = New System.Drawing.Point(70, 465)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(68, 25)
        Me.but_Loeschen.TabIndex = 14
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_OK.Location = New System.Drawing.Point(518, 465)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(87, 25)
        Me.but_OK.TabIndex = 12
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'chk_Erledigt
        '
        Me.chk_Erledigt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk_Erledigt.AutoSize = True
        Me.chk_Erledigt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Erledigt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Erledigt.Location = New System.Drawing.Point(390, 470)
        Me.chk_Erledigt.Name = "chk_Erledigt"
        Me.chk_Erledigt.Size = New System.Drawing.Size(62, 17)
        Me.chk_Erledigt.TabIndex = 11
        Me.chk_Erledigt.Text = "erledigt"
        Me.chk_Erledigt.UseVisualStyleBackColor = True
        '
        'dtp_Datum
        '
        Me.dtp_Datum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Datum.Location = New System.Drawing.Point(133, 34)
        Me.dtp_Datum.Name = "dtp_Datum"
        Me.dtp_Datum.Size = New System.Drawing.Size(200, 21)
        Me.dtp_Datum.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(0, 455)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(706, 2)
        Me.Label5.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Anlass, Art"
        '
        'Com_Ereignis
        '
        Me.Com_Ereignis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Ereignis.FormattingEnabled = True
        Me.Com_Ereignis.Location = New System.Drawing.Point(133, 61)
        Me.Com_Ereignis.MaxLength = 30
        Me.Com_Ereignis.Name = "Com_Ereignis"
        Me.Com_Ereignis.Size = New System.Drawing.Size(200, 21)
        Me.Com_Ereignis.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(8, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Aktion, Aufgabe"
        '
        'Com_Aktion
        '
        Me.Com_Aktion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Aktion.FormattingEnabled = True
        Me.Com_Aktion.Location = New System.Drawing.Point(121, 19)
        Me.Com_Aktion.MaxLength = 30
        Me.Com_Aktion.Name = "Com_Aktion"
        Me.Com_Aktion.Size = New System.Drawing.Size(200, 21)
        Me.Com_Aktion.TabIndex = 8
        '
        'chk_Intern
        '
        Me.chk_Intern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Intern.AutoSize = True
        Me.chk_Intern.Checked = True
        Me.chk_Intern.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Intern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Intern.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Intern.Location = New System.Drawing.Point(433, 428)
        Me.chk_Intern.Name = "chk_Intern"
        Me.chk_Intern.Size = New System.Drawing.Size(260, 17)
        Me.chk_Intern.TabIndex = 10
        Me.chk_Intern.Text = "Intern  (wird im Kundendokument nicht gedruckt)"
        Me.chk_Intern.UseVisualStyleBackColor = True
        '
        'txt_sText
        '
        Me.txt_sText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sText.Location = New System.Drawing.Point(133, 88)
        Me.txt_sText.MaxLength = 255
        Me.txt_sText.Multiline = True
        Me.txt_sText.Name = "txt_sText"
        Me.txt_sText.Size = New System.Drawing.Size(559, 61)
        Me.txt_sText.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 26)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Terminbeschreibung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Notiz"
        '
        'Lbl_Verwendungszweck
        '
        Me.Lbl_Verwendungszweck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Verwendungszweck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Verwendungszweck.Location = New System.Drawing.Point(133, 168)
        Me.Lbl_Verwendungszweck.Name = "Lbl_Verwendungszweck"
        Me.Lbl_Verwendungszweck.Size = New System.Drawing.Size(559, 32)
        Me.Lbl_Verwendungszweck.TabIndex = 7
        '
        'dtp_Uhrzeit
        '
        Me.dtp_Uhrzeit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Uhrzeit.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp_Uhrzeit.Location = New System.Drawing.Point(339, 34)
        Me.dtp_Uhrzeit.Name = "dtp_Uhrzeit"
        Me.dtp_Uhrzeit.ShowUpDown = True
        Me.dtp_Uhrzeit.Size = New System.Drawing.Size(70, 21)
        Me.dtp_Uhrzeit.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtp_Uhrzeit, "Std : Min : Sek")
        '
        'LabelHeute
        '
        Me.LabelHeute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHeute.AutoSize = True
        Me.LabelHeute.Location = New System.Drawing.Point(614, 4)
        Me.LabelHeute.Name = "LabelHeute"
        Me.LabelHeute.Size = New System.Drawing.Size(86, 13)
        Me.LabelHeute.TabIndex = 397
        Me.LabelHeute.Text = "Mo  TT.MM.JJJJ"
        Me.ToolTip1.SetToolTip(Me.LabelHeute, "heute")
        '
        'but_AnlassEinstellungen
        '
        Me.but_AnlassEinstellungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AnlassEinstellungen.FlatAppearance.BorderSize = 0
        Me.but_AnlassEinstellungen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_AnlassEinstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_AnlassEinstellungen.Image = My.Resources.Resources.cog
        Me.but_AnlassEinstellungen.Location = New System.Drawing.Point(339, 61)
        Me.but_AnlassEinstellungen.Name = "but_AnlassEinstellungen"
        Me.but_AnlassEinstellungen.Size = New System.Drawing.Size(21, 21)
        Me.but_AnlassEinstellungen.TabIndex = 394
        Me.but_AnlassEinstellungen.TabStop = False
        Me.but_AnlassEinstellungen.UseVisualStyleBackColor = True
        '
        'but_AktionEinstellungen
        '
        Me.but_AktionEinstellungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AktionEinstellungen.FlatAppearance.BorderSize = 0
        Me.but_AktionEinstellungen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_AktionEinstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_AktionEinstellungen.Image = My.Resources.Resources.cog
        Me.but_AktionEinstellungen.Location = New System.Drawing.Point(327, 19)
        Me.but_AktionEinstellungen.Name = "but_AktionEinstellungen"
        Me.but_AktionEinstellungen.Size = New System.Drawing.Size(21, 21)
        Me.but_AktionEinstellungen.TabIndex = 393
        Me.but_AktionEinstellungen.TabStop = False
        Me.but_AktionEinstellungen.UseVisualStyleBackColor = True
        '
        'but_Vertrag
        '
        Me.but_Vertrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Vertrag.Image = My.Resources.Resources.script
        Me.but_Vertrag.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Vertrag.Location = New System.Drawing.Point(579, 59)
        Me.but_Vertrag.Name = "but_Vertrag"
        Me.but_Vertrag.Size = New System.Drawing.Size(114, 25)
        Me.but_Vertrag.TabIndex = 5
        Me.but_Vertrag.Text = "Vertrag aufrufen"
        Me.but_Vertrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Vertrag.UseVisualStyleBackColor = True
        '
        'LabelVwZweck
        '
        Me.LabelVwZweck.AutoSize = True
        Me.LabelVwZweck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVwZweck.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVwZweck.Location = New System.Drawing.Point(130, 152)
        Me.LabelVwZweck.Name = "LabelVwZweck"
        Me.LabelVwZweck.Size = New System.Drawing.Size(187, 13)
        Me.LabelVwZweck.TabIndex = 395
        Me.LabelVwZweck.Text = "Verwendungszweck für Wiederanlage"
        '
        'but_Datumeinfuegen
        '
        Me.but_Datumeinfuegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Datumeinfuegen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_Datumeinfuegen.ForeColor = System.Drawing.Color.DimGray
        Me.but_Datumeinfuegen.Location = New System.Drawing.Point(11, 190)
        Me.but_Datumeinfuegen.Name = "but_Datumeinfuegen"
        Me.but_Datumeinfuegen.Size = New System.Drawing.Size(100, 23)
        Me.but_Datumeinfuegen.TabIndex = 396
        Me.but_Datumeinfuegen.TabStop = False
        Me.but_Datumeinfuegen.Text = "Datum einfügen >"
        Me.but_Datumeinfuegen.UseVisualStyleBackColor = True
        '
        'lblwBetrag
        '
        Me.lblwBetrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBetrag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBetrag.Location = New System.Drawing.Point(464, 61)
        Me.lblwBetrag.Name = "lblwBetrag"
        Me.lblwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.lblwBetrag.TabIndex = 398
        Me.lblwBetrag.Text = "1.588.168,85"
        Me.lblwBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 465)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(52, 25)
        Me.but_Hilfe.TabIndex = 399
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Com_Aktion)
        Me.GroupBox1.Controls.Add(Me.txt_Memo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.but_Datumeinfuegen)
        Me.GroupBox1.Controls.Add(Me.but_AktionEinstellungen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 203)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(681, 219)
        Me.GroupBox1.TabIndex = 400
        Me.GroupBox1.TabStop = False
        '
        'Form_Ereignis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 496)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.lblwBetrag)
        Me.Controls.Add(Me.LabelHeute)
        Me.Controls.Add(Me.LabelVwZweck)
        Me.Controls.Add(Me.but_AnlassEinstellungen)
        Me.Controls.Add(Me.dtp_Uhrzeit)
        Me.Controls.Add(Me.Lbl_Verwendungszweck)
        Me.Controls.Add(Me.but_Vertrag)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_sText)
        Me.Controls.Add(Me.chk_Intern)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Com_Ereignis)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComiPersNr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.chk_Erledigt)
        Me.Controls.Add(Me.dtp_Datum)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(720, 500)
        Me.Name = "Form_Ereignis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Termin Aufgabe Notiz"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComiPersNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents chk_Erledigt As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_Datum As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Com_Ereignis As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Com_Aktion As System.Windows.Forms.ComboBox
    Friend WithEvents chk_Intern As System.Windows.Forms.CheckBox
    Friend WithEvents txt_sText As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents but_Vertrag As System.Windows.Forms.Button
    Friend WithEvents Lbl_Verwendungszweck As System.Windows.Forms.Label
    Friend WithEvents dtp_Uhrzeit As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents but_AktionEinstellungen As System.Windows.Forms.Button
    Friend WithEvents but_AnlassEinstellungen As System.Windows.Forms.Button
    Friend WithEvents LabelVwZweck As System.Windows.Forms.Label
    Friend WithEvents but_Datumeinfuegen As System.Windows.Forms.Button
    Friend WithEvents LabelHeute As System.Windows.Forms.Label
    Friend WithEvents lblwBetrag As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
