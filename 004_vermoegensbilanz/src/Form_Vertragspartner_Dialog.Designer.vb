<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Vertragspartner_Dialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Vertragspartner_Dialog))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.but_InfoAuslandsbank = New System.Windows.Forms.Button
        Me.chk_Auslandsbank = New System.Windows.Forms.CheckBox
        Me.Chk_Versich = New System.Windows.Forms.CheckBox
        Me.LabelPrifiVersHinweis = New System.Windows.Forms.Label
        Me.txtlBLZ = New System.Windows.Forms.TextBox
        Me.LabelBLZ = New System.Windows.Forms.Label
        Me.chk_KI = New System.Windows.Forms.CheckBox
        Me.But_Banken = New System.Windows.Forms.Button
        Me.But_infoKurzbezeichnung = New System.Windows.Forms.Button
        Me.txt_Kurzbezeichnung = New System.Windows.Forms.TextBox
        Me.but_Url = New System.Windows.Forms.Button
        Me.but_eMail = New System.Windows.Forms.Button
        Me.txt_Url = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_eMail = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt_Telefax = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt_Handy = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_Telefon2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txt_Telefon = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_Land = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_Strasse = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_Zusatz = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_Firma2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.com_Anrede = New System.Windows.Forms.ComboBox
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.txt_PLZ = New System.Windows.Forms.TextBox
        Me.txt_Ort = New System.Windows.Forms.TextBox
        Me.txt_Firma1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelBLZInfo = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LiV_Vertraege = New System.Windows.Forms.ListView
        Me.lbl_UB2 = New System.Windows.Forms.Label
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.But_Loeschen = New System.Windows.Forms.Button
        Me.but_Aendermodus = New System.Windows.Forms.Button
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(84, 22)
        Me.TabControl1.Location = New System.Drawing.Point(9, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(728, 468)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.but_InfoAuslandsbank)
        Me.TabPage1.Controls.Add(Me.chk_Auslandsbank)
        Me.TabPage1.Controls.Add(Me.Chk_Versich)
        Me.TabPage1.Controls.Add(Me.LabelPrifiVersHinweis)
        Me.TabPage1.Controls.Add(Me.txtlBLZ)
        Me.TabPage1.Controls.Add(Me.LabelBLZ)
        Me.TabPage1.Controls.Add(Me.chk_KI)
        Me.TabPage1.Controls.Add(Me.But_Banken)
        Me.TabPage1.Controls.Add(Me.But_infoKurzbezeichnung)
        Me.TabPage1.Controls.Add(Me.txt_Kurzbezeichnung)
        Me.TabPage1.Controls.Add(Me.but_Url)
        Me.TabPage1.Controls.Add(Me.but_eMail)
        Me.TabPage1.Controls.Add(Me.txt_Url)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txt_eMail)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txt_Telefax)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.txt_Handy)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txt_Telefon2)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txt_Telefon)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txt_Land)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txt_Strasse)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txt_Zusatz)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txt_Firma2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.com_Anrede)
        Me.TabPage1.Controls.Add(Me.txt_Memo)
        Me.TabPage1.Controls.Add(Me.txt_PLZ)
        Me.TabPage1.Controls.Add(Me.txt_Ort)
        Me.TabPage1.Controls.Add(Me.txt_Firma1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.LabelBLZInfo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(720, 438)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Vertragspartner"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'but_InfoAuslandsbank
        '
        Me.but_InfoAuslandsbank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoAuslandsbank.FlatAppearance.BorderSize = 0
        Me.but_InfoAuslandsbank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_InfoAuslandsbank.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.but_InfoAuslandsbank.Image = Global.vermoegensbilanz.My.Resources.Resources.information
        Me.but_InfoAuslandsbank.Location = New System.Drawing.Point(547, 156)
        Me.but_InfoAuslandsbank.Name = "but_InfoAuslandsbank"
        Me.but_InfoAuslandsbank.Size = New System.Drawing.Size(23, 23)
        Me.but_InfoAuslandsbank.TabIndex = 125
        Me.but_InfoAuslandsbank.TabStop = False
        Me.ToolTip1.SetToolTip(Me.but_InfoAuslandsbank, "Eine Auslandsbank führt keine Abgeltungssteuer an den deutschen Staat ab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bitte hier klicken" & _
                "!")
        '
        'chk_Auslandsbank
        '
        Me.chk_Auslandsbank.AutoSize = True
        Me.chk_Auslandsbank.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Auslandsbank.Location = New System.Drawing.Point(400, 160)
        Me.chk_Auslandsbank.Name = "chk_Auslandsbank"
        Me.chk_Auslandsbank.Size = New System.Drawing.Size(153, 19)
        Me.chk_Auslandsbank.TabIndex = 124
        Me.chk_Auslandsbank.Text = "Auslands-Bank/-Institut"
        Me.chk_Auslandsbank.UseVisualStyleBackColor = True
        '
        'Chk_Versich
        '
        Me.Chk_Versich.AutoSize = True
        Me.Chk_Versich.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Versich.Location = New System.Drawing.Point(400, 128)
        Me.Chk_Versich.Name = "Chk_Versich"
        Me.Chk_Versich.Size = New System.Drawing.Size(172, 19)
        Me.Chk_Versich.TabIndex = 117
        Me.Chk_Versich.Text = "Versicherungsgesellschaft"
        Me.Chk_Versich.UseVisualStyleBackColor = True
        '
        'LabelPrifiVersHinweis
        '
        Me.LabelPrifiVersHinweis.Location = New System.Drawing.Point(467, 201)
        Me.LabelPrifiVersHinweis.Name = "LabelPrifiVersHinweis"
        Me.LabelPrifiVersHinweis.Size = New System.Drawing.Size(237, 23)
        Me.LabelPrifiVersHinweis.TabIndex = 116
        Me.LabelPrifiVersHinweis.Text = "(keine kundenspezifischen Daten erfassen)"
        Me.LabelPrifiVersHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtlBLZ
        '
        Me.txtlBLZ.BackColor = System.Drawing.SystemColors.Window
        Me.txtlBLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlBLZ.Location = New System.Drawing.Point(511, 101)
        Me.txtlBLZ.Name = "txtlBLZ"
        Me.txtlBLZ.Size = New System.Drawing.Size(89, 21)
        Me.txtlBLZ.TabIndex = 0
        Me.txtlBLZ.Visible = False
        '
        'LabelBLZ
        '
        Me.LabelBLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBLZ.Location = New System.Drawing.Point(428, 99)
        Me.LabelBLZ.Name = "LabelBLZ"
        Me.LabelBLZ.Size = New System.Drawing.Size(77, 23)
        Me.LabelBLZ.TabIndex = 55
        Me.LabelBLZ.Text = "Bankleitzahl"
        Me.LabelBLZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelBLZ.Visible = False
        '
        'chk_KI
        '
        Me.chk_KI.AutoSize = True
        Me.chk_KI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KI.Location = New System.Drawing.Point(400, 78)
        Me.chk_KI.Name = "chk_KI"
        Me.chk_KI.Size = New System.Drawing.Size(145, 19)
        Me.chk_KI.TabIndex = 56
        Me.chk_KI.Text = "Bank oder Sparkasse"
        Me.chk_KI.UseVisualStyleBackColor = True
        '
        'But_Banken
        '
        Me.But_Banken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Banken.Location = New System.Drawing.Point(400, 43)
        Me.But_Banken.Name = "But_Banken"
        Me.But_Banken.Size = New System.Drawing.Size(136, 23)
        Me.But_Banken.TabIndex = 114
        Me.But_Banken.Text = "Banken und Sparkassen"
        Me.But_Banken.UseVisualStyleBackColor = True
        '
        'But_infoKurzbezeichnung
        '
        Me.But_infoKurzbezeichnung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_infoKurzbezeichnung.FlatAppearance.BorderSize = 0
        Me.But_infoKurzbezeichnung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_infoKurzbezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_infoKurzbezeichnung.Image = Global.vermoegensbilanz.My.Resources.Resources.information
        Me.But_infoKurzbezeichnung.Location = New System.Drawing.Point(339, 70)
        Me.But_infoKurzbezeichnung.Name = "But_infoKurzbezeichnung"
        Me.But_infoKurzbezeichnung.Size = New System.Drawing.Size(23, 23)
        Me.But_infoKurzbezeichnung.TabIndex = 3
        Me.But_infoKurzbezeichnung.TabStop = False
        Me.ToolTip1.SetToolTip(Me.But_infoKurzbezeichnung, "Kurzbezeichnung bei Firmen: z.B. ADAC, GEZ, Spk, BMW" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "oder die ersten 6 Buchstaben." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bitte hie" & _
                "r klicken!")
        '
        'txt_Kurzbezeichnung
        '
        Me.txt_Kurzbezeichnung.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Kurzbezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Kurzbezeichnung.Location = New System.Drawing.Point(147, 67)
        Me.txt_Kurzbezeichnung.MaxLength = 6
        Me.txt_Kurzbezeichnung.Name = "txt_Kurzbezeichnung"
        Me.txt_Kurzbezeichnung.Size = New System.Drawing.Size(94, 21)
        Me.txt_Kurzbezeichnung.TabIndex = 2
        '
        'but_Url
        '
        Me.but_Url.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Url.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Url.Image = CType(resources.GetObject("but_Url.Image"), System.Drawing.Image)
        Me.but_Url.Location = New System.Drawing.Point(680, 400)
        Me.but_Url.Name = "but_Url"
        Me.but_Url.Size = New System.Drawing.Size(24, 21)
        Me.but_Url.TabIndex = 17
        Me.but_Url.TabStop = False
        '
        'but_eMail
        '
        Me.but_eMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_eMail.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.but_eMail.Image = CType(resources.GetObject("but_eMail.Image"), System.Drawing.Image)
        Me.but_eMail.Location = New System.Drawing.Point(680, 376)
        Me.but_eMail.Name = "but_eMail"
        Me.but_eMail.Size = New System.Drawing.Size(24, 21)
        Me.but_eMail.TabIndex = 15
        Me.but_eMail.TabStop = False
        '
        'txt_Url
        '
        Me.txt_Url.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Url.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Url.Location = New System.Drawing.Point(147, 400)
        Me.txt_Url.MaxLength = 50
        Me.txt_Url.Name = "txt_Url"
        Me.txt_Url.Size = New System.Drawing.Size(527, 21)
        Me.txt_Url.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(24, 400)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 23)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "URL"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_eMail
        '
        Me.txt_eMail.BackColor = System.Drawing.SystemColors.Window
        Me.txt_eMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_eMail.Location = New System.Drawing.Point(147, 376)
        Me.txt_eMail.Name = "txt_eMail"
        Me.txt_eMail.Size = New System.Drawing.Size(527, 21)
        Me.txt_eMail.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(24, 376)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 23)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "eMail"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Telefax
        '
        Me.txt_Telefax.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Telefax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefax.Location = New System.Drawing.Point(147, 336)
        Me.txt_Telefax.Name = "txt_Telefax"
        Me.txt_Telefax.Size = New System.Drawing.Size(216, 21)
        Me.txt_Telefax.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(24, 312)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 23)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Handy"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Handy
        '
        Me.txt_Handy.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Handy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Handy.Location = New System.Drawing.Point(147, 312)
        Me.txt_Handy.Name = "txt_Handy"
        Me.txt_Handy.Size = New System.Drawing.Size(216, 21)
        Me.txt_Handy.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(24, 336)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 23)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "Telefax"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Telefon2
        '
        Me.txt_Telefon2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Telefon2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefon2.Location = New System.Drawing.Point(147, 288)
        Me.txt_Telefon2.Name = "txt_Telefon2"
        Me.txt_Telefon2.Size = New System.Drawing.Size(216, 21)
        Me.txt_Telefon2.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(24, 288)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 23)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Telefon privat"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Telefon
        '
        Me.txt_Telefon.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Telefon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefon.Location = New System.Drawing.Point(147, 264)
        Me.txt_Telefon.Name = "txt_Telefon"
        Me.txt_Telefon.Size = New System.Drawing.Size(216, 21)
        Me.txt_Telefon.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 264)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 23)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Telefon gesch."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Land
        '
        Me.txt_Land.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Land.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Land.Location = New System.Drawing.Point(147, 225)
        Me.txt_Land.Name = "txt_Land"
        Me.txt_Land.Size = New System.Drawing.Size(216, 21)
        Me.txt_Land.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(24, 225)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 23)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Land"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Strasse
        '
        Me.txt_Strasse.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Strasse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Strasse.Location = New System.Drawing.Point(147, 160)
        Me.txt_Strasse.Name = "txt_Strasse"
        Me.txt_Strasse.Size = New System.Drawing.Size(216, 21)
        Me.txt_Strasse.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 23)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Strasse | Postfach"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Zusatz
        '
        Me.txt_Zusatz.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Zusatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Zusatz.Location = New System.Drawing.Point(147, 136)
        Me.txt_Zusatz.Name = "txt_Zusatz"
        Me.txt_Zusatz.Size = New System.Drawing.Size(216, 21)
        Me.txt_Zusatz.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 23)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Zusatz"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Firma2
        '
        Me.txt_Firma2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Firma2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Firma2.Location = New System.Drawing.Point(147, 105)
        Me.txt_Firma2.Name = "txt_Firma2"
        Me.txt_Firma2.Size = New System.Drawing.Size(216, 21)
        Me.txt_Firma2.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 23)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Vorname"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Anrede"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com_Anrede
        '
        Me.com_Anrede.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Anrede.Location = New System.Drawing.Point(147, 14)
        Me.com_Anrede.Name = "com_Anrede"
        Me.com_Anrede.Size = New System.Drawing.Size(121, 23)
        Me.com_Anrede.TabIndex = 0
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(400, 225)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.Size = New System.Drawing.Size(304, 132)
        Me.txt_Memo.TabIndex = 20
        '
        'txt_PLZ
        '
        Me.txt_PLZ.BackColor = System.Drawing.Color.White
        Me.txt_PLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PLZ.Location = New System.Drawing.Point(147, 184)
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(56, 21)
        Me.txt_PLZ.TabIndex = 7
        '
        'txt_Ort
        '
        Me.txt_Ort.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Ort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Ort.Location = New System.Drawing.Point(205, 184)
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.Size = New System.Drawing.Size(158, 21)
        Me.txt_Ort.TabIndex = 8
        '
        'txt_Firma1
        '
        Me.txt_Firma1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Firma1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Firma1.Location = New System.Drawing.Point(147, 43)
        Me.txt_Firma1.Name = "txt_Firma1"
        Me.txt_Firma1.Size = New System.Drawing.Size(216, 21)
        Me.txt_Firma1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(397, 201)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Bemerkung"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "PLZ    Ort"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Firma | Bank | Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(247, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 16)
        Me.Label19.TabIndex = 109
        Me.Label19.Text = "(max. 6 Zeichen)"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(24, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 14)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "Kurzbezeichnung"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "für Firma/Bank"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBLZInfo
        '
        Me.LabelBLZInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBLZInfo.Location = New System.Drawing.Point(602, 101)
        Me.LabelBLZInfo.Name = "LabelBLZInfo"
        Me.LabelBLZInfo.Size = New System.Drawing.Size(118, 23)
        Me.LabelBLZInfo.TabIndex = 115
        Me.LabelBLZInfo.Text = "(optional, nicht erford.)"
        Me.LabelBLZInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelBLZInfo.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.LiV_Vertraege)
        Me.TabPage2.Controls.Add(Me.lbl_UB2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(720, 438)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   Verträge   "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(685, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 106
        Me.PictureBox1.TabStop = False
        '
        'LiV_Vertraege
        '
        Me.LiV_Vertraege.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Vertraege.FullRowSelect = True
        Me.LiV_Vertraege.GridLines = True
        Me.LiV_Vertraege.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Vertraege.HideSelection = False
        Me.LiV_Vertraege.Location = New System.Drawing.Point(8, 46)
        Me.LiV_Vertraege.MultiSelect = False
        Me.LiV_Vertraege.Name = "LiV_Vertraege"
        Me.LiV_Vertraege.Size = New System.Drawing.Size(704, 386)
        Me.LiV_Vertraege.TabIndex = 65
        Me.LiV_Vertraege.UseCompatibleStateImageBehavior = False
        Me.LiV_Vertraege.View = System.Windows.Forms.View.Details
        '
        'lbl_UB2
        '
        Me.lbl_UB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UB2.Location = New System.Drawing.Point(8, 15)
        Me.lbl_UB2.Name = "lbl_UB2"
        Me.lbl_UB2.Size = New System.Drawing.Size(488, 23)
        Me.lbl_UB2.TabIndex = 0
        Me.lbl_UB2.Text = "Alle Verträge mit <Firma>"
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 486)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(656, 486)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(80, 24)
        Me.but_Abbrechen.TabIndex = 2
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(570, 486)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 24)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        '
        'But_Loeschen
        '
        Me.But_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Loeschen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.But_Loeschen.Location = New System.Drawing.Point(78, 486)
        Me.But_Loeschen.Name = "But_Loeschen"
        Me.But_Loeschen.Size = New System.Drawing.Size(80, 24)
        Me.But_Loeschen.TabIndex = 3
        Me.But_Loeschen.Text = "Löschen"
        '
        'but_Aendermodus
        '
        Me.but_Aendermodus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendermodus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Aendermodus.Location = New System.Drawing.Point(163, 486)
        Me.but_Aendermodus.Name = "but_Aendermodus"
        Me.but_Aendermodus.Size = New System.Drawing.Size(104, 24)
        Me.but_Aendermodus.TabIndex = 4
        Me.but_Aendermodus.Text = "Änderungsmodus"
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(417, 486)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Loeschfrage.TabIndex = 31
        Me.lbl_Loeschfrage.Text = "Wirklich löschen?"
        Me.lbl_Loeschfrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Loeschfrage.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'Form_Vertragspartner_Dialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 516)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_Aendermodus)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.But_Loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Vertragspartner_Dialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Vertragspartner"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LabelPrifiVersHinweis As System.Windows.Forms.Label
    Friend WithEvents LabelBLZInfo As System.Windows.Forms.Label
    Friend WithEvents txtlBLZ As System.Windows.Forms.TextBox
    Friend WithEvents LabelBLZ As System.Windows.Forms.Label
    Friend WithEvents chk_KI As System.Windows.Forms.CheckBox
    Friend WithEvents But_Banken As System.Windows.Forms.Button
    Friend WithEvents But_infoKurzbezeichnung As System.Windows.Forms.Button
    Friend WithEvents txt_Kurzbezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents but_Url As System.Windows.Forms.Button
    Friend WithEvents but_eMail As System.Windows.Forms.Button
    Friend WithEvents txt_Url As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_eMail As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefax As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_Handy As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefon2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefon As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Land As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_Zusatz As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Firma2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents com_Anrede As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents txt_Firma1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LiV_Vertraege As System.Windows.Forms.ListView
    Friend WithEvents lbl_UB2 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents But_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Aendermodus As System.Windows.Forms.Button
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Chk_Versich As System.Windows.Forms.CheckBox
    Friend WithEvents but_InfoAuslandsbank As System.Windows.Forms.Button
    Friend WithEvents chk_Auslandsbank As System.Windows.Forms.CheckBox
End Class
