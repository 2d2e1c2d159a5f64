<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EinstellungenProf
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EinstellungenProf))
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Firma = New System.Windows.Forms.TextBox
        Me.txt_Zusatz1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_Strasse = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_PLZOrt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_Telefon = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_Telefax = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_EMail = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_KopfLinks = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_FussLinks = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_logo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.but_logo = New System.Windows.Forms.Button
        Me.txtilogolinks = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtilogoBreite = New System.Windows.Forms.TextBox
        Me.but_OK = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt_VorFirma = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtiLogooben = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtilogoHoehe = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txt_URL = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txt_Zusatz2 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_UebersichtUebs = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.chk_UebersichtLogo = New System.Windows.Forms.CheckBox
        Me.but_logoLoeschen = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.LabelBildGroesse = New System.Windows.Forms.Label
        Me.but_TestaufrufReport = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.but_Bildgroesse = New System.Windows.Forms.Button
        Me.txtiLinienlaenge = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.chk_autogroesse = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.But_Standardposition = New System.Windows.Forms.Button
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Firma:"
        '
        'txt_Firma
        '
        Me.txt_Firma.Location = New System.Drawing.Point(103, 40)
        Me.txt_Firma.MaxLength = 50
        Me.txt_Firma.Name = "txt_Firma"
        Me.txt_Firma.Size = New System.Drawing.Size(285, 21)
        Me.txt_Firma.TabIndex = 0
        '
        'txt_Zusatz1
        '
        Me.txt_Zusatz1.Location = New System.Drawing.Point(103, 67)
        Me.txt_Zusatz1.MaxLength = 50
        Me.txt_Zusatz1.Name = "txt_Zusatz1"
        Me.txt_Zusatz1.Size = New System.Drawing.Size(285, 21)
        Me.txt_Zusatz1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Zusatz:"
        '
        'txt_Strasse
        '
        Me.txt_Strasse.Location = New System.Drawing.Point(103, 121)
        Me.txt_Strasse.MaxLength = 50
        Me.txt_Strasse.Name = "txt_Strasse"
        Me.txt_Strasse.Size = New System.Drawing.Size(285, 21)
        Me.txt_Strasse.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Straße Nr."
        '
        'txt_PLZOrt
        '
        Me.txt_PLZOrt.Location = New System.Drawing.Point(103, 148)
        Me.txt_PLZOrt.MaxLength = 50
        Me.txt_PLZOrt.Name = "txt_PLZOrt"
        Me.txt_PLZOrt.Size = New System.Drawing.Size(285, 21)
        Me.txt_PLZOrt.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "PLZ u. Ort:"
        '
        'txt_Telefon
        '
        Me.txt_Telefon.Location = New System.Drawing.Point(103, 205)
        Me.txt_Telefon.MaxLength = 50
        Me.txt_Telefon.Name = "txt_Telefon"
        Me.txt_Telefon.Size = New System.Drawing.Size(285, 21)
        Me.txt_Telefon.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Telefon"
        '
        'txt_Telefax
        '
        Me.txt_Telefax.Location = New System.Drawing.Point(103, 232)
        Me.txt_Telefax.MaxLength = 50
        Me.txt_Telefax.Name = "txt_Telefax"
        Me.txt_Telefax.Size = New System.Drawing.Size(285, 21)
        Me.txt_Telefax.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 235)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 15)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Telefax"
        '
        'txt_EMail
        '
        Me.txt_EMail.Location = New System.Drawing.Point(103, 259)
        Me.txt_EMail.MaxLength = 50
        Me.txt_EMail.Name = "txt_EMail"
        Me.txt_EMail.Size = New System.Drawing.Size(285, 21)
        Me.txt_EMail.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 262)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 15)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "E-Mail"
        '
        'txt_KopfLinks
        '
        Me.txt_KopfLinks.Location = New System.Drawing.Point(569, 67)
        Me.txt_KopfLinks.MaxLength = 50
        Me.txt_KopfLinks.Name = "txt_KopfLinks"
        Me.txt_KopfLinks.Size = New System.Drawing.Size(214, 21)
        Me.txt_KopfLinks.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(477, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Kopfzeile links"
        '
        'txt_FussLinks
        '
        Me.txt_FussLinks.Location = New System.Drawing.Point(569, 94)
        Me.txt_FussLinks.MaxLength = 50
        Me.txt_FussLinks.Name = "txt_FussLinks"
        Me.txt_FussLinks.Size = New System.Drawing.Size(214, 21)
        Me.txt_FussLinks.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(477, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Fußzeile links"
        '
        'txt_logo
        '
        Me.txt_logo.Location = New System.Drawing.Point(103, 343)
        Me.txt_logo.Name = "txt_logo"
        Me.txt_logo.ReadOnly = True
        Me.txt_logo.Size = New System.Drawing.Size(255, 21)
        Me.txt_logo.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 346)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 15)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Logo²"
        '
        'but_logo
        '
        Me.but_logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_logo.Location = New System.Drawing.Point(364, 342)
        Me.but_logo.Name = "but_logo"
        Me.but_logo.Size = New System.Drawing.Size(24, 23)
        Me.but_logo.TabIndex = 12
        Me.but_logo.Text = "..."
        Me.but_logo.UseVisualStyleBackColor = True
        '
        'txtilogolinks
        '
        Me.txtilogolinks.Location = New System.Drawing.Point(257, 371)
        Me.txtilogolinks.Name = "txtilogolinks"
        Me.txtilogolinks.Size = New System.Drawing.Size(43, 21)
        Me.txtilogolinks.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(218, 374)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 15)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "links"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(218, 398)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 15)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Breite"
        '
        'txtilogoBreite
        '
        Me.txtilogoBreite.Location = New System.Drawing.Point(257, 395)
        Me.txtilogoBreite.Name = "txtilogoBreite"
        Me.txtilogoBreite.Size = New System.Drawing.Size(43, 21)
        Me.txtilogoBreite.TabIndex = 16
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_OK.Image = My.Resources.Resources.saveHS
        Me.but_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_OK.Location = New System.Drawing.Point(681, 469)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(99, 34)
        Me.but_OK.TabIndex = 20
        Me.but_OK.Text = "Speichern   "
        Me.but_OK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 374)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 15)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "auf Report-Deckblatt:"
        '
        'txt_VorFirma
        '
        Me.txt_VorFirma.Location = New System.Drawing.Point(569, 40)
        Me.txt_VorFirma.MaxLength = 50
        Me.txt_VorFirma.Name = "txt_VorFirma"
        Me.txt_VorFirma.Size = New System.Drawing.Size(214, 21)
        Me.txt_VorFirma.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(477, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 15)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Text vor Firma"
        '
        'txtiLogooben
        '
        Me.txtiLogooben.Location = New System.Drawing.Point(345, 371)
        Me.txtiLogooben.Name = "txtiLogooben"
        Me.txtiLogooben.Size = New System.Drawing.Size(43, 21)
        Me.txtiLogooben.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(306, 374)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 15)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "oben"
        '
        'txtilogoHoehe
        '
        Me.txtilogoHoehe.Enabled = False
        Me.txtilogoHoehe.Location = New System.Drawing.Point(345, 395)
        Me.txtilogoHoehe.Name = "txtilogoHoehe"
        Me.txtilogoHoehe.ReadOnly = True
        Me.txtilogoHoehe.Size = New System.Drawing.Size(43, 21)
        Me.txtilogoHoehe.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(306, 398)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 15)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Höhe"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(169, 398)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 15)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Größe"
        '
        'txt_URL
        '
        Me.txt_URL.Location = New System.Drawing.Point(103, 286)
        Me.txt_URL.MaxLength = 50
        Me.txt_URL.Name = "txt_URL"
        Me.txt_URL.Size = New System.Drawing.Size(285, 21)
        Me.txt_URL.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 289)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 15)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "URL"
        '
        'txt_Zusatz2
        '
        Me.txt_Zusatz2.Location = New System.Drawing.Point(103, 94)
        Me.txt_Zusatz2.MaxLength = 50
        Me.txt_Zusatz2.Name = "txt_Zusatz2"
        Me.txt_Zusatz2.Size = New System.Drawing.Size(285, 21)
        Me.txt_Zusatz2.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 97)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 15)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "Zusatz:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Location = New System.Drawing.Point(403, 43)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 45
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox2.Location = New System.Drawing.Point(403, 71)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 46
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox3.Location = New System.Drawing.Point(403, 98)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 47
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox4.Location = New System.Drawing.Point(403, 125)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 48
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox5.Location = New System.Drawing.Point(403, 152)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 49
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox6.Location = New System.Drawing.Point(403, 209)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 50
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox7.Location = New System.Drawing.Point(403, 236)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 51
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox8.Location = New System.Drawing.Point(403, 263)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 52
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox9.Location = New System.Drawing.Point(403, 290)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 53
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(397, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 15)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = "Report*"
        '
        'txt_UebersichtUebs
        '
        Me.txt_UebersichtUebs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UebersichtUebs.Location = New System.Drawing.Point(569, 157)
        Me.txt_UebersichtUebs.MaxLength = 50
        Me.txt_UebersichtUebs.Name = "txt_UebersichtUebs"
        Me.txt_UebersichtUebs.Size = New System.Drawing.Size(214, 21)
        Me.txt_UebersichtUebs.TabIndex = 19
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(477, 160)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(76, 17)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "Überschrift"
        '
        'chk_UebersichtLogo
        '
        Me.chk_UebersichtLogo.AutoSize = True
        Me.chk_UebersichtLogo.Checked = True
        Me.chk_UebersichtLogo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_UebersichtLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_UebersichtLogo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UebersichtLogo.Location = New System.Drawing.Point(480, 184)
        Me.chk_UebersichtLogo.Name = "chk_UebersichtLogo"
        Me.chk_UebersichtLogo.Size = New System.Drawing.Size(107, 19)
        Me.chk_UebersichtLogo.TabIndex = 18
        Me.chk_UebersichtLogo.Text = "Logo anzeigen"
        Me.chk_UebersichtLogo.UseVisualStyleBackColor = True
        '
        'but_logoLoeschen
        '
        Me.but_logoLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_logoLoeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_logoLoeschen.Location = New System.Drawing.Point(399, 342)
        Me.but_logoLoeschen.Name = "but_logoLoeschen"
        Me.but_logoLoeschen.Size = New System.Drawing.Size(32, 23)
        Me.but_logoLoeschen.TabIndex = 13
        Me.but_logoLoeschen.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(477, 296)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(303, 58)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = resources.GetString("Label13.Text")
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(480, 435)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(303, 31)
        Me.Label26.TabIndex = 40
        Me.Label26.Text = "Bitte die Daten dieser Seite gesondert speichern. Andernfalls gehen Änderungen ve" & _
            "rloren."
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(480, 375)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(303, 42)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "² Schlägt das Speichern oder Löschen des Logos fehl, dann beenden Sie das Progra" & _
            "mm, starten es neu und versuchen die Aktion noch einmal, ohne vorher einen Repo" & _
            "rt aufzurufen."
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(601, 130)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 15)
        Me.Label28.TabIndex = 64
        Me.Label28.Text = "(unten mitte)"
        '
        'LabelBildGroesse
        '
        Me.LabelBildGroesse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelBildGroesse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelBildGroesse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBildGroesse.Location = New System.Drawing.Point(113, 491)
        Me.LabelBildGroesse.Name = "LabelBildGroesse"
        Me.LabelBildGroesse.Size = New System.Drawing.Size(285, 21)
        Me.LabelBildGroesse.TabIndex = 66
        Me.LabelBildGroesse.Visible = False
        '
        'but_TestaufrufReport
        '
        Me.but_TestaufrufReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_TestaufrufReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_TestaufrufReport.Location = New System.Drawing.Point(483, 480)
        Me.but_TestaufrufReport.Name = "but_TestaufrufReport"
        Me.but_TestaufrufReport.Size = New System.Drawing.Size(158, 23)
        Me.but_TestaufrufReport.TabIndex = 21
        Me.but_TestaufrufReport.Text = "Testaufruf Report-Deckblatt"
        Me.but_TestaufrufReport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(169, 374)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Position"
        '
        'but_Bildgroesse
        '
        Me.but_Bildgroesse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Bildgroesse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Bildgroesse.Location = New System.Drawing.Point(24, 491)
        Me.but_Bildgroesse.Name = "but_Bildgroesse"
        Me.but_Bildgroesse.Size = New System.Drawing.Size(73, 21)
        Me.but_Bildgroesse.TabIndex = 18
        Me.but_Bildgroesse.Text = "Logo-Größe"
        Me.but_Bildgroesse.UseVisualStyleBackColor = True
        Me.but_Bildgroesse.Visible = False
        '
        'txtiLinienlaenge
        '
        Me.txtiLinienlaenge.Location = New System.Drawing.Point(169, 460)
        Me.txtiLinienlaenge.Name = "txtiLinienlaenge"
        Me.txtiLinienlaenge.Size = New System.Drawing.Size(52, 21)
        Me.txtiLinienlaenge.TabIndex = 69
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(11, 463)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(148, 15)
        Me.Label29.TabIndex = 70
        Me.Label29.Text = "Länge der vertikalen Linie"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(224, 462)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 15)
        Me.Label30.TabIndex = 71
        Me.Label30.Text = "(ca. 1600 mm/10)"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox10.Location = New System.Drawing.Point(403, 182)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 75
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 181)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(98, 15)
        Me.Label32.TabIndex = 74
        Me.Label32.Text = "Ansprechpartner"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(111, 181)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(270, 15)
        Me.Label33.TabIndex = 76
        Me.Label33.Text = "(aus Feld ""Betreuer"" der Kundendaten einfügen)"
        '
        'chk_autogroesse
        '
        Me.chk_autogroesse.AutoSize = True
        Me.chk_autogroesse.Checked = True
        Me.chk_autogroesse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_autogroesse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_autogroesse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_autogroesse.Location = New System.Drawing.Point(14, 397)
        Me.chk_autogroesse.Name = "chk_autogroesse"
        Me.chk_autogroesse.Size = New System.Drawing.Size(139, 19)
        Me.chk_autogroesse.TabIndex = 77
        Me.chk_autogroesse.Text = "automatische Größe"
        Me.chk_autogroesse.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.CalculatorHS
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(399, 395)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 21)
        Me.Button1.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.Button1, "berechnet und setzt die Höhe zur erfassten Breite")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'But_Standardposition
        '
        Me.But_Standardposition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Standardposition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Standardposition.Location = New System.Drawing.Point(399, 371)
        Me.But_Standardposition.Name = "But_Standardposition"
        Me.But_Standardposition.Size = New System.Drawing.Size(32, 21)
        Me.But_Standardposition.TabIndex = 79
        Me.But_Standardposition.Text = "Std"
        Me.ToolTip1.SetToolTip(Me.But_Standardposition, "Standardwerte setzen")
        Me.But_Standardposition.UseVisualStyleBackColor = True
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl7.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl7.LineVisible = True
        Me.LabelControl7.Location = New System.Drawing.Point(480, 127)
        Me.LabelControl7.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(303, 24)
        Me.LabelControl7.TabIndex = 81
        Me.LabelControl7.Text = "Bereich ""Übersicht"""
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl1.LineVisible = True
        Me.LabelControl1.Location = New System.Drawing.Point(480, 10)
        Me.LabelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(303, 24)
        Me.LabelControl1.TabIndex = 82
        Me.LabelControl1.Text = "Weitere Angaben für Druckausgaben (Reports)"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl2.LineVisible = True
        Me.LabelControl2.Location = New System.Drawing.Point(14, 430)
        Me.LabelControl2.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(417, 24)
        Me.LabelControl2.TabIndex = 83
        Me.LabelControl2.Text = "Linie"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl3.LineVisible = True
        Me.LabelControl3.Location = New System.Drawing.Point(14, 313)
        Me.LabelControl3.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(417, 24)
        Me.LabelControl3.TabIndex = 84
        Me.LabelControl3.Text = "Logo"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl4.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl4.LineVisible = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 10)
        Me.LabelControl4.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(437, 24)
        Me.LabelControl4.TabIndex = 85
        Me.LabelControl4.Text = "Ihre Firma"
        '
        'Form_EinstellungenProf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(815, 522)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.but_Bildgroesse)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LabelBildGroesse)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.But_Standardposition)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txt_logo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.but_logo)
        Me.Controls.Add(Me.chk_autogroesse)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.txtilogolinks)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtilogoBreite)
        Me.Controls.Add(Me.txtiLinienlaenge)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.but_TestaufrufReport)
        Me.Controls.Add(Me.txtilogoHoehe)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtiLogooben)
        Me.Controls.Add(Me.txt_UebersichtUebs)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.but_logoLoeschen)
        Me.Controls.Add(Me.chk_UebersichtLogo)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txt_Zusatz2)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txt_URL)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txt_VorFirma)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt_FussLinks)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt_KopfLinks)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_EMail)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_Telefax)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_Telefon)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_PLZOrt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_Strasse)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Zusatz1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Firma)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelControl7)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_EinstellungenProf"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form_EinstellungenProf"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Firma As System.Windows.Forms.TextBox
    Friend WithEvents txt_Zusatz1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_PLZOrt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefon As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Telefax As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_EMail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_KopfLinks As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_FussLinks As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_logo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents but_logo As System.Windows.Forms.Button
    Friend WithEvents txtilogolinks As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtilogoBreite As System.Windows.Forms.TextBox
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_VorFirma As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtiLogooben As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtilogoHoehe As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_URL As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_Zusatz2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_UebersichtUebs As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents chk_UebersichtLogo As System.Windows.Forms.CheckBox
    Friend WithEvents but_logoLoeschen As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LabelBildGroesse As System.Windows.Forms.Label
    Friend WithEvents but_TestaufrufReport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_Bildgroesse As System.Windows.Forms.Button
    Friend WithEvents txtiLinienlaenge As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chk_autogroesse As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents But_Standardposition As System.Windows.Forms.Button
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
End Class
