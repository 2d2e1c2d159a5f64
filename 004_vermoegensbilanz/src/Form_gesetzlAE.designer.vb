<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_gesetzlAE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_gesetzlAE))
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_EinAus = New System.Windows.Forms.TabPage
        Me.Label25 = New System.Windows.Forms.Label
        Me.dtp_Faellig = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtsBezeichnung = New System.Windows.Forms.TextBox
        Me.but_VP_loeschen = New System.Windows.Forms.Button
        Me.but_InfoAnVon = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_Details = New System.Windows.Forms.Button
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblwmonBetrag = New System.Windows.Forms.Label
        Me.lbl_mB = New System.Windows.Forms.Label
        Me.but_InfoFaellig = New System.Windows.Forms.Button
        Me.txtdBis = New System.Windows.Forms.TextBox
        Me.txtdAb = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.RaB_Einnahme = New System.Windows.Forms.RadioButton
        Me.RaB_Ausgabe = New System.Windows.Forms.RadioButton
        Me.lbl_EA = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComiKontoNr = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.comiZahlungsart = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.comiBezeichnung = New System.Windows.Forms.ComboBox
        Me.comiKategorie = New System.Windows.Forms.ComboBox
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.But_Hilfe = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.TabControl1.SuspendLayout()
        Me.TabPage_EinAus.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(736, 30)
        Me.lbl_Uebs.TabIndex = 118
        Me.lbl_Uebs.Text = " xxxxxx"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage_EinAus)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(120, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(734, 458)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage_EinAus
        '
        Me.TabPage_EinAus.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPage_EinAus.Controls.Add(Me.Label25)
        Me.TabPage_EinAus.Controls.Add(Me.dtp_Faellig)
        Me.TabPage_EinAus.Controls.Add(Me.Label11)
        Me.TabPage_EinAus.Controls.Add(Me.txtsBezeichnung)
        Me.TabPage_EinAus.Controls.Add(Me.but_VP_loeschen)
        Me.TabPage_EinAus.Controls.Add(Me.but_InfoAnVon)
        Me.TabPage_EinAus.Controls.Add(Me.Label10)
        Me.TabPage_EinAus.Controls.Add(Me.txt_Memo)
        Me.TabPage_EinAus.Controls.Add(Me.Label20)
        Me.TabPage_EinAus.Controls.Add(Me.txt_Vertragsnummer)
        Me.TabPage_EinAus.Controls.Add(Me.Label6)
        Me.TabPage_EinAus.Controls.Add(Me.but_WahlNeu)
        Me.TabPage_EinAus.Controls.Add(Me.lbl_Vertragspartner)
        Me.TabPage_EinAus.Controls.Add(Me.but_Details)
        Me.TabPage_EinAus.Controls.Add(Me.comiVertragseigner)
        Me.TabPage_EinAus.Controls.Add(Me.Label21)
        Me.TabPage_EinAus.Controls.Add(Me.Label1)
        Me.TabPage_EinAus.Controls.Add(Me.PictureBox2)
        Me.TabPage_EinAus.Controls.Add(Me.lblwmonBetrag)
        Me.TabPage_EinAus.Controls.Add(Me.lbl_mB)
        Me.TabPage_EinAus.Controls.Add(Me.but_InfoFaellig)
        Me.TabPage_EinAus.Controls.Add(Me.txtdBis)
        Me.TabPage_EinAus.Controls.Add(Me.txtdAb)
        Me.TabPage_EinAus.Controls.Add(Me.Label24)
        Me.TabPage_EinAus.Controls.Add(Me.Label23)
        Me.TabPage_EinAus.Controls.Add(Me.RaB_Einnahme)
        Me.TabPage_EinAus.Controls.Add(Me.RaB_Ausgabe)
        Me.TabPage_EinAus.Controls.Add(Me.lbl_EA)
        Me.TabPage_EinAus.Controls.Add(Me.Label9)
        Me.TabPage_EinAus.Controls.Add(Me.ComiKontoNr)
        Me.TabPage_EinAus.Controls.Add(Me.Label8)
        Me.TabPage_EinAus.Controls.Add(Me.comiZahlungsart)
        Me.TabPage_EinAus.Controls.Add(Me.Label7)
        Me.TabPage_EinAus.Controls.Add(Me.Label5)
        Me.TabPage_EinAus.Controls.Add(Me.Label4)
        Me.TabPage_EinAus.Controls.Add(Me.Label2)
        Me.TabPage_EinAus.Controls.Add(Me.comiIntervallAllMon)
        Me.TabPage_EinAus.Controls.Add(Me.Label3)
        Me.TabPage_EinAus.Controls.Add(Me.txtwBetrag)
        Me.TabPage_EinAus.Controls.Add(Me.comiBezeichnung)
        Me.TabPage_EinAus.Controls.Add(Me.comiKategorie)
        Me.TabPage_EinAus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_EinAus.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_EinAus.Name = "TabPage_EinAus"
        Me.TabPage_EinAus.Size = New System.Drawing.Size(726, 428)
        Me.TabPage_EinAus.TabIndex = 0
        Me.TabPage_EinAus.Text = " Einnahmen / Ausgaben "
        Me.TabPage_EinAus.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(246, 314)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(145, 23)
        Me.Label25.TabIndex = 563
        Me.Label25.Text = "unbefristet = keine Eingabe"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_Faellig
        '
        Me.dtp_Faellig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Faellig.Location = New System.Drawing.Point(142, 260)
        Me.dtp_Faellig.Name = "dtp_Faellig"
        Me.dtp_Faellig.Size = New System.Drawing.Size(117, 21)
        Me.dtp_Faellig.TabIndex = 562
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(17, 97)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(124, 20)
        Me.Label11.TabIndex = 123
        Me.Label11.Text = "Ihre Bezeichnung"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtsBezeichnung
        '
        Me.txtsBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsBezeichnung.Location = New System.Drawing.Point(142, 97)
        Me.txtsBezeichnung.Name = "txtsBezeichnung"
        Me.txtsBezeichnung.Size = New System.Drawing.Size(300, 21)
        Me.txtsBezeichnung.TabIndex = 122
        '
        'but_VP_loeschen
        '
        Me.but_VP_loeschen.BackColor = System.Drawing.SystemColors.Control
        Me.but_VP_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VP_loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VP_loeschen.Location = New System.Drawing.Point(294, 177)
        Me.but_VP_loeschen.Name = "but_VP_loeschen"
        Me.but_VP_loeschen.Size = New System.Drawing.Size(70, 21)
        Me.but_VP_loeschen.TabIndex = 121
        Me.but_VP_loeschen.TabStop = False
        Me.but_VP_loeschen.Text = "löschen"
        Me.but_VP_loeschen.UseVisualStyleBackColor = True
        '
        'but_InfoAnVon
        '
        Me.but_InfoAnVon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoAnVon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoAnVon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoAnVon.Location = New System.Drawing.Point(421, 152)
        Me.but_InfoAnVon.Name = "but_InfoAnVon"
        Me.but_InfoAnVon.Size = New System.Drawing.Size(21, 23)
        Me.but_InfoAnVon.TabIndex = 120
        Me.but_InfoAnVon.TabStop = False
        Me.but_InfoAnVon.Text = "i"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(243, 203)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 23)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "€"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(407, 348)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(312, 72)
        Me.txt_Memo.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(404, 318)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(121, 23)
        Me.Label20.TabIndex = 118
        Me.Label20.Text = "Bemerkungen"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(142, 399)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(250, 21)
        Me.txt_Vertragsnummer.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(17, 397)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 23)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "Nr."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackColor = System.Drawing.SystemColors.Control
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu.Location = New System.Drawing.Point(142, 177)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(70, 21)
        Me.but_WahlNeu.TabIndex = 6
        Me.but_WahlNeu.TabStop = False
        Me.but_WahlNeu.Text = "wahl  |  neu"
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(142, 153)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(273, 21)
        Me.lbl_Vertragspartner.TabIndex = 5
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.SystemColors.Control
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Location = New System.Drawing.Point(218, 177)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(70, 21)
        Me.but_Details.TabIndex = 7
        Me.but_Details.TabStop = False
        Me.but_Details.Text = "Details"
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(142, 124)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(300, 23)
        Me.comiVertragseigner.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(17, 123)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 23)
        Me.Label21.TabIndex = 113
        Me.Label21.Text = "wer ?"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(17, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "von / an"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(702, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 108
        Me.PictureBox2.TabStop = False
        '
        'lblwmonBetrag
        '
        Me.lblwmonBetrag.BackColor = System.Drawing.Color.Transparent
        Me.lblwmonBetrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwmonBetrag.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwmonBetrag.ForeColor = System.Drawing.Color.Gray
        Me.lblwmonBetrag.Location = New System.Drawing.Point(638, 205)
        Me.lblwmonBetrag.Name = "lblwmonBetrag"
        Me.lblwmonBetrag.Size = New System.Drawing.Size(81, 20)
        Me.lblwmonBetrag.TabIndex = 96
        Me.lblwmonBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mB
        '
        Me.lbl_mB.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mB.ForeColor = System.Drawing.Color.Gray
        Me.lbl_mB.Location = New System.Drawing.Point(584, 205)
        Me.lbl_mB.Name = "lbl_mB"
        Me.lbl_mB.Size = New System.Drawing.Size(57, 20)
        Me.lbl_mB.TabIndex = 98
        Me.lbl_mB.Text = "= monatl."
        Me.lbl_mB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoFaellig
        '
        Me.but_InfoFaellig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoFaellig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoFaellig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoFaellig.Location = New System.Drawing.Point(268, 260)
        Me.but_InfoFaellig.Name = "but_InfoFaellig"
        Me.but_InfoFaellig.Size = New System.Drawing.Size(20, 20)
        Me.but_InfoFaellig.TabIndex = 97
        Me.but_InfoFaellig.TabStop = False
        Me.but_InfoFaellig.Text = "i"
        '
        'txtdBis
        '
        Me.txtdBis.BackColor = System.Drawing.SystemColors.Window
        Me.txtdBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdBis.Location = New System.Drawing.Point(142, 315)
        Me.txtdBis.Name = "txtdBis"
        Me.txtdBis.Size = New System.Drawing.Size(100, 21)
        Me.txtdBis.TabIndex = 13
        Me.txtdBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdAb
        '
        Me.txtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdAb.Location = New System.Drawing.Point(142, 287)
        Me.txtdAb.Name = "txtdAb"
        Me.txtdAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdAb.TabIndex = 12
        Me.txtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Location = New System.Drawing.Point(17, 315)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(126, 20)
        Me.Label24.TabIndex = 91
        Me.Label24.Text = "bis einschließlich"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(17, 287)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 20)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "ab"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RaB_Einnahme
        '
        Me.RaB_Einnahme.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB_Einnahme.BackColor = System.Drawing.SystemColors.Control
        Me.RaB_Einnahme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RaB_Einnahme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_Einnahme.Location = New System.Drawing.Point(248, 9)
        Me.RaB_Einnahme.Name = "RaB_Einnahme"
        Me.RaB_Einnahme.Size = New System.Drawing.Size(72, 24)
        Me.RaB_Einnahme.TabIndex = 0
        Me.RaB_Einnahme.Text = "Einnahme"
        Me.RaB_Einnahme.UseVisualStyleBackColor = True
        '
        'RaB_Ausgabe
        '
        Me.RaB_Ausgabe.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB_Ausgabe.BackColor = System.Drawing.SystemColors.Control
        Me.RaB_Ausgabe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RaB_Ausgabe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_Ausgabe.Location = New System.Drawing.Point(320, 9)
        Me.RaB_Ausgabe.Name = "RaB_Ausgabe"
        Me.RaB_Ausgabe.Size = New System.Drawing.Size(72, 24)
        Me.RaB_Ausgabe.TabIndex = 1
        Me.RaB_Ausgabe.Text = "Ausgabe"
        Me.RaB_Ausgabe.UseVisualStyleBackColor = True
        '
        'lbl_EA
        '
        Me.lbl_EA.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EA.Location = New System.Drawing.Point(142, 10)
        Me.lbl_EA.Name = "lbl_EA"
        Me.lbl_EA.Size = New System.Drawing.Size(100, 23)
        Me.lbl_EA.TabIndex = 0
        Me.lbl_EA.Text = "Einnahme"
        Me.lbl_EA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(17, 370)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "Konto Nr."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiKontoNr
        '
        Me.ComiKontoNr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiKontoNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiKontoNr.DropDownWidth = 300
        Me.ComiKontoNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiKontoNr.Location = New System.Drawing.Point(142, 370)
        Me.ComiKontoNr.Name = "ComiKontoNr"
        Me.ComiKontoNr.Size = New System.Drawing.Size(146, 23)
        Me.ComiKontoNr.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(17, 342)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "Zahlungsart"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiZahlungsart
        '
        Me.comiZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiZahlungsart.Location = New System.Drawing.Point(142, 342)
        Me.comiZahlungsart.MaxDropDownItems = 10
        Me.comiZahlungsart.Name = "comiZahlungsart"
        Me.comiZahlungsart.Size = New System.Drawing.Size(146, 23)
        Me.comiZahlungsart.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(17, 232)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = "Intervall"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(17, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "Bezeichnung"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(17, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Kategorie"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(17, 260)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "ein Fälligkeitsdatum"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiIntervallAllMon
        '
        Me.comiIntervallAllMon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(142, 232)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(117, 23)
        Me.comiIntervallAllMon.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(17, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Betrag"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwBetrag.Location = New System.Drawing.Point(142, 204)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 8
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiBezeichnung
        '
        Me.comiBezeichnung.Cursor = System.Windows.Forms.Cursors.Default
        Me.comiBezeichnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiBezeichnung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiBezeichnung.Location = New System.Drawing.Point(142, 68)
        Me.comiBezeichnung.MaxDropDownItems = 20
        Me.comiBezeichnung.Name = "comiBezeichnung"
        Me.comiBezeichnung.Size = New System.Drawing.Size(300, 23)
        Me.comiBezeichnung.TabIndex = 3
        '
        'comiKategorie
        '
        Me.comiKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKategorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiKategorie.Location = New System.Drawing.Point(142, 39)
        Me.comiKategorie.MaxDropDownItems = 20
        Me.comiKategorie.Name = "comiKategorie"
        Me.comiKategorie.Size = New System.Drawing.Size(300, 23)
        Me.comiKategorie.TabIndex = 2
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPageDokumente.ImageIndex = 2
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(726, 428)
        Me.TabPageDokumente.TabIndex = 2
        Me.TabPageDokumente.Text = " Dokumente "
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(726, 428)
        Me.TabPageInformationen.TabIndex = 3
        Me.TabPageInformationen.Text = "@ Informationen"
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        '
        'But_Hilfe
        '
        Me.But_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Hilfe.Image = My.Resources.Resources.Help
        Me.But_Hilfe.Location = New System.Drawing.Point(6, 504)
        Me.But_Hilfe.Name = "But_Hilfe"
        Me.But_Hilfe.Size = New System.Drawing.Size(27, 23)
        Me.But_Hilfe.TabIndex = 4
        Me.But_Hilfe.TabStop = False
        Me.But_Hilfe.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(39, 504)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(88, 23)
        Me.but_loeschen.TabIndex = 3
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(524, 504)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(100, 23)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(630, 504)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 23)
        Me.but_Abbrechen.TabIndex = 2
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(409, 504)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(109, 23)
        Me.lbl_LoeschFrage.TabIndex = 127
        Me.lbl_LoeschFrage.Text = "alles löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_LoeschFrage.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_gesetzlAE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(736, 532)
        Me.Controls.Add(Me.But_Hilfe)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "einausgesetzlich.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_gesetzlAE"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "gesetzliche Förderung, Unterstützung, Verpflichtung  |  freiwillige Leistungen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_EinAus.ResumeLayout(False)
        Me.TabPage_EinAus.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_EinAus As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblwmonBetrag As System.Windows.Forms.Label
    Friend WithEvents lbl_mB As System.Windows.Forms.Label
    Friend WithEvents but_InfoFaellig As System.Windows.Forms.Button
    Friend WithEvents txtdBis As System.Windows.Forms.TextBox
    Friend WithEvents txtdAb As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents RaB_Einnahme As System.Windows.Forms.RadioButton
    Friend WithEvents RaB_Ausgabe As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_EA As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComiKontoNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comiZahlungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comiIntervallAllMon As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
    Friend WithEvents comiBezeichnung As System.Windows.Forms.ComboBox
    Friend WithEvents comiKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents But_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Vertragsnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents but_InfoAnVon As System.Windows.Forms.Button
    Friend WithEvents but_VP_loeschen As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtsBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents dtp_Faellig As System.Windows.Forms.DateTimePicker
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents Label25 As System.Windows.Forms.Label
End Class
