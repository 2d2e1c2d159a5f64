<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_VersAngDialog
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
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtwBeitrag = New System.Windows.Forms.TextBox
        Me.comsIntervall = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_Beschreibung = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.txt_Tarif = New System.Windows.Forms.TextBox
        Me.txt_Selbstbeteiligung = New System.Windows.Forms.TextBox
        Me.txtldynamik = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_Bezeichnung = New System.Windows.Forms.Label
        Me.txtwVersSumme = New System.Windows.Forms.TextBox
        Me.chk_VSunbegrenzt = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rad_Haupt = New System.Windows.Forms.RadioButton
        Me.rad_Zusatz = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.but_Details = New System.Windows.Forms.Button
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.but_VP_loeschen = New System.Windows.Forms.Button
        Me.lbl_Vertragskategorie = New System.Windows.Forms.Label
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.comiVersArt = New System.Windows.Forms.ComboBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.AutoSize = True
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(421, 331)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(102, 15)
        Me.lbl_LoeschFrage.TabIndex = 40
        Me.lbl_LoeschFrage.Text = "wirklich löschen?"
        Me.lbl_LoeschFrage.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(252, 296)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 15)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "(optional)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 15)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Beitrag"
        '
        'txtwBeitrag
        '
        Me.txtwBeitrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBeitrag.Location = New System.Drawing.Point(146, 293)
        Me.txtwBeitrag.Name = "txtwBeitrag"
        Me.txtwBeitrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBeitrag.TabIndex = 9
        '
        'comsIntervall
        '
        Me.comsIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comsIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comsIntervall.FormattingEnabled = True
        Me.comsIntervall.Location = New System.Drawing.Point(146, 183)
        Me.comsIntervall.Name = "comsIntervall"
        Me.comsIntervall.Size = New System.Drawing.Size(100, 23)
        Me.comsIntervall.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 15)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Intervall der Leistung"
        '
        'txt_Beschreibung
        '
        Me.txt_Beschreibung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Beschreibung.Location = New System.Drawing.Point(146, 127)
        Me.txt_Beschreibung.MaxLength = 50
        Me.txt_Beschreibung.Name = "txt_Beschreibung"
        Me.txt_Beschreibung.Size = New System.Drawing.Size(246, 21)
        Me.txt_Beschreibung.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(252, 242)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 15)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "(€ oder % miterfassen)"
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(529, 327)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 11
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.Location = New System.Drawing.Point(610, 327)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 12
        Me.but_abbrechen.Text = "Abbrechen"
        Me.but_abbrechen.UseVisualStyleBackColor = True
        '
        'txt_Tarif
        '
        Me.txt_Tarif.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Tarif.Location = New System.Drawing.Point(146, 266)
        Me.txt_Tarif.MaxLength = 50
        Me.txt_Tarif.Name = "txt_Tarif"
        Me.txt_Tarif.Size = New System.Drawing.Size(251, 21)
        Me.txt_Tarif.TabIndex = 8
        '
        'txt_Selbstbeteiligung
        '
        Me.txt_Selbstbeteiligung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Selbstbeteiligung.Location = New System.Drawing.Point(146, 239)
        Me.txt_Selbstbeteiligung.MaxLength = 20
        Me.txt_Selbstbeteiligung.Name = "txt_Selbstbeteiligung"
        Me.txt_Selbstbeteiligung.Size = New System.Drawing.Size(100, 21)
        Me.txt_Selbstbeteiligung.TabIndex = 7
        '
        'txtldynamik
        '
        Me.txtldynamik.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtldynamik.Location = New System.Drawing.Point(146, 212)
        Me.txtldynamik.MaxLength = 20
        Me.txtldynamik.Name = "txtldynamik"
        Me.txtldynamik.Size = New System.Drawing.Size(59, 21)
        Me.txtldynamik.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(208, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 15)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "% jährl."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 269)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 15)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Tarif"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 15)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Selbstbeteiligung"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 15)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "jährl. Erhöhung der VS"
        '
        'lbl_Bezeichnung
        '
        Me.lbl_Bezeichnung.AutoSize = True
        Me.lbl_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bezeichnung.Location = New System.Drawing.Point(10, 160)
        Me.lbl_Bezeichnung.Name = "lbl_Bezeichnung"
        Me.lbl_Bezeichnung.Size = New System.Drawing.Size(129, 15)
        Me.lbl_Bezeichnung.TabIndex = 26
        Me.lbl_Bezeichnung.Text = "Versicherungssumme"
        '
        'txtwVersSumme
        '
        Me.txtwVersSumme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwVersSumme.Location = New System.Drawing.Point(146, 156)
        Me.txtwVersSumme.Name = "txtwVersSumme"
        Me.txtwVersSumme.Size = New System.Drawing.Size(100, 21)
        Me.txtwVersSumme.TabIndex = 4
        '
        'chk_VSunbegrenzt
        '
        Me.chk_VSunbegrenzt.AutoSize = True
        Me.chk_VSunbegrenzt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_VSunbegrenzt.Location = New System.Drawing.Point(252, 159)
        Me.chk_VSunbegrenzt.Name = "chk_VSunbegrenzt"
        Me.chk_VSunbegrenzt.Size = New System.Drawing.Size(87, 19)
        Me.chk_VSunbegrenzt.TabIndex = 22
        Me.chk_VSunbegrenzt.Text = "unbegrenzt"
        Me.chk_VSunbegrenzt.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 15)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Risikoabsicherung"
        '
        'rad_Haupt
        '
        Me.rad_Haupt.AutoSize = True
        Me.rad_Haupt.Checked = True
        Me.rad_Haupt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Haupt.Location = New System.Drawing.Point(0, 0)
        Me.rad_Haupt.Name = "rad_Haupt"
        Me.rad_Haupt.Size = New System.Drawing.Size(127, 19)
        Me.rad_Haupt.TabIndex = 0
        Me.rad_Haupt.TabStop = True
        Me.rad_Haupt.Text = "Hauptabsicherung"
        Me.rad_Haupt.UseVisualStyleBackColor = True
        '
        'rad_Zusatz
        '
        Me.rad_Zusatz.AutoSize = True
        Me.rad_Zusatz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Zusatz.Location = New System.Drawing.Point(131, 0)
        Me.rad_Zusatz.Name = "rad_Zusatz"
        Me.rad_Zusatz.Size = New System.Drawing.Size(130, 19)
        Me.rad_Zusatz.TabIndex = 1
        Me.rad_Zusatz.Text = "Zusatzabsicherung"
        Me.rad_Zusatz.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rad_Haupt)
        Me.Panel1.Controls.Add(Me.rad_Zusatz)
        Me.Panel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(146, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(262, 22)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(10, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 21)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Vers.gesellschaft"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(10, 97)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 23)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Versicherungsart"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.SystemColors.Control
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Image = My.Resources.Resources.PropertiesHS
        Me.but_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Details.Location = New System.Drawing.Point(234, 71)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(64, 21)
        Me.but_Details.TabIndex = 51
        Me.but_Details.Text = "Details"
        Me.but_Details.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(146, 47)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(246, 21)
        Me.lbl_Vertragspartner.TabIndex = 48
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackColor = System.Drawing.SystemColors.Control
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu.Image = My.Resources.Resources.openfolderHS
        Me.but_WahlNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_WahlNeu.Location = New System.Drawing.Point(146, 71)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(85, 21)
        Me.but_WahlNeu.TabIndex = 1
        Me.but_WahlNeu.Text = "wahl  |  neu"
        Me.but_WahlNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'but_VP_loeschen
        '
        Me.but_VP_loeschen.BackColor = System.Drawing.SystemColors.Control
        Me.but_VP_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VP_loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VP_loeschen.Location = New System.Drawing.Point(301, 71)
        Me.but_VP_loeschen.Name = "but_VP_loeschen"
        Me.but_VP_loeschen.Size = New System.Drawing.Size(73, 21)
        Me.but_VP_loeschen.TabIndex = 52
        Me.but_VP_loeschen.TabStop = False
        Me.but_VP_loeschen.Text = "löschen"
        Me.but_VP_loeschen.UseVisualStyleBackColor = True
        '
        'lbl_Vertragskategorie
        '
        Me.lbl_Vertragskategorie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragskategorie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragskategorie.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragskategorie.Location = New System.Drawing.Point(146, 99)
        Me.lbl_Vertragskategorie.Name = "lbl_Vertragskategorie"
        Me.lbl_Vertragskategorie.Size = New System.Drawing.Size(246, 21)
        Me.lbl_Vertragskategorie.TabIndex = 53
        Me.lbl_Vertragskategorie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_memo
        '
        Me.txt_memo.AcceptsReturn = True
        Me.txt_memo.AcceptsTab = True
        Me.txt_memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_memo.Location = New System.Drawing.Point(405, 47)
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(296, 267)
        Me.txt_memo.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(409, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(179, 15)
        Me.Label12.TabIndex = 56
        Me.Label12.Text = "Wesentliche Vertragsmerkmale"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(253, 186)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 15)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "(nicht des Beitrages)"
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(13, 323)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_Loeschen.TabIndex = 58
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'comiVersArt
        '
        Me.comiVersArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVersArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVersArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVersArt.Location = New System.Drawing.Point(146, 98)
        Me.comiVersArt.Name = "comiVersArt"
        Me.comiVersArt.Size = New System.Drawing.Size(246, 23)
        Me.comiVersArt.TabIndex = 2
        '
        'Form_VersAngDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 362)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.comiVersArt)
        Me.Controls.Add(Me.but_Details)
        Me.Controls.Add(Me.lbl_Vertragspartner)
        Me.Controls.Add(Me.but_WahlNeu)
        Me.Controls.Add(Me.but_VP_loeschen)
        Me.Controls.Add(Me.lbl_Vertragskategorie)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtwBeitrag)
        Me.Controls.Add(Me.comsIntervall)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_Beschreibung)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.txt_Tarif)
        Me.Controls.Add(Me.txt_Selbstbeteiligung)
        Me.Controls.Add(Me.txtldynamik)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_Bezeichnung)
        Me.Controls.Add(Me.txtwVersSumme)
        Me.Controls.Add(Me.chk_VSunbegrenzt)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_VersAngDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Versicherungsangebot"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtwBeitrag As System.Windows.Forms.TextBox
    Friend WithEvents comsIntervall As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Beschreibung As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents txt_Tarif As System.Windows.Forms.TextBox
    Friend WithEvents txt_Selbstbeteiligung As System.Windows.Forms.TextBox
    Friend WithEvents txtldynamik As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents txtwVersSumme As System.Windows.Forms.TextBox
    Friend WithEvents chk_VSunbegrenzt As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rad_Haupt As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Zusatz As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents but_VP_loeschen As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragskategorie As System.Windows.Forms.Label
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents comiVersArt As System.Windows.Forms.ComboBox
End Class
