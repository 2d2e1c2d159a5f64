<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DarlehenBerechnen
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
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbl_Zinsen = New System.Windows.Forms.Label
        Me.lbl_Darlehensende = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.but_Berechnen1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblwAuszahlung = New System.Windows.Forms.Label
        Me.but_InfoDarlehensart = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtpStartEffektivzins = New System.Windows.Forms.TextBox
        Me.but_InfoBearbGeb = New System.Windows.Forms.Button
        Me.but_InfoSchaetzGeb = New System.Windows.Forms.Button
        Me.txtpAuszahlungP = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtpAnfangstilgungP1 = New System.Windows.Forms.TextBox
        Me.txtwDisagio = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label_3 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.comiZinsberechnungsart = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtwGebuehr1A = New System.Windows.Forms.TextBox
        Me.txtwGebuehr1B = New System.Windows.Forms.TextBox
        Me.comiStartIntervall = New System.Windows.Forms.ComboBox
        Me.Lbl_Rate = New System.Windows.Forms.Label
        Me.txtdfaellig1 = New System.Windows.Forms.TextBox
        Me.txtwStartAnnuitaet = New System.Windows.Forms.TextBox
        Me.Lbl_Intervall = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label_5 = New System.Windows.Forms.Label
        Me.txtpGebuehrP1B = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtpGebuehrP1A = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtpDisagioP = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtdStartZinsFestBis = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtwStartwert = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtpStartzinssatz = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.comiDarlTyp = New System.Windows.Forms.ComboBox
        Me.txtdVertragsende = New System.Windows.Forms.TextBox
        Me.But_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.Lbl_HinweisDatumErsteRate = New System.Windows.Forms.Label
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Lbl_HinweisDatumErsteRate)
        Me.GroupBox4.Controls.Add(Me.lbl_Zinsen)
        Me.GroupBox4.Controls.Add(Me.lbl_Darlehensende)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.but_Berechnen1)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.lblwAuszahlung)
        Me.GroupBox4.Controls.Add(Me.but_InfoDarlehensart)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.txtpStartEffektivzins)
        Me.GroupBox4.Controls.Add(Me.but_InfoBearbGeb)
        Me.GroupBox4.Controls.Add(Me.but_InfoSchaetzGeb)
        Me.GroupBox4.Controls.Add(Me.txtpAuszahlungP)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.txtpAnfangstilgungP1)
        Me.GroupBox4.Controls.Add(Me.txtwDisagio)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label_3)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.comiZinsberechnungsart)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtwGebuehr1A)
        Me.GroupBox4.Controls.Add(Me.txtwGebuehr1B)
        Me.GroupBox4.Controls.Add(Me.comiStartIntervall)
        Me.GroupBox4.Controls.Add(Me.Lbl_Rate)
        Me.GroupBox4.Controls.Add(Me.txtdfaellig1)
        Me.GroupBox4.Controls.Add(Me.txtwStartAnnuitaet)
        Me.GroupBox4.Controls.Add(Me.Lbl_Intervall)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label_5)
        Me.GroupBox4.Controls.Add(Me.txtpGebuehrP1B)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtpGebuehrP1A)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtpDisagioP)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.txtdStartZinsFestBis)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.txtwStartwert)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtpStartzinssatz)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.comiDarlTyp)
        Me.GroupBox4.Controls.Add(Me.txtdVertragsende)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(596, 520)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'lbl_Zinsen
        '
        Me.lbl_Zinsen.AutoSize = True
        Me.lbl_Zinsen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zinsen.Location = New System.Drawing.Point(101, 395)
        Me.lbl_Zinsen.Name = "lbl_Zinsen"
        Me.lbl_Zinsen.Size = New System.Drawing.Size(45, 15)
        Me.lbl_Zinsen.TabIndex = 187
        Me.lbl_Zinsen.Text = "Zinsen"
        '
        'lbl_Darlehensende
        '
        Me.lbl_Darlehensende.AutoSize = True
        Me.lbl_Darlehensende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Darlehensende.Location = New System.Drawing.Point(101, 480)
        Me.lbl_Darlehensende.Name = "lbl_Darlehensende"
        Me.lbl_Darlehensende.Size = New System.Drawing.Size(93, 15)
        Me.lbl_Darlehensende.TabIndex = 200
        Me.lbl_Darlehensende.Text = "Darlehensende"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(320, 395)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 15)
        Me.Label23.TabIndex = 199
        Me.Label23.Text = "€"
        '
        'but_Berechnen1
        '
        Me.but_Berechnen1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Berechnen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Berechnen1.Location = New System.Drawing.Point(361, 479)
        Me.but_Berechnen1.Name = "but_Berechnen1"
        Me.but_Berechnen1.Size = New System.Drawing.Size(229, 35)
        Me.but_Berechnen1.TabIndex = 19
        Me.but_Berechnen1.Text = "neu berechnen, Eingaben prüfen"
        Me.but_Berechnen1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(101, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 21)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "Darlehensnennbetrag"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(409, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 15)
        Me.Label21.TabIndex = 197
        Me.Label21.Text = "€"
        '
        'lblwAuszahlung
        '
        Me.lblwAuszahlung.BackColor = System.Drawing.Color.Transparent
        Me.lblwAuszahlung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwAuszahlung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwAuszahlung.Location = New System.Drawing.Point(308, 112)
        Me.lblwAuszahlung.Name = "lblwAuszahlung"
        Me.lblwAuszahlung.Size = New System.Drawing.Size(100, 21)
        Me.lblwAuszahlung.TabIndex = 5
        Me.lblwAuszahlung.Text = "0,00"
        Me.lblwAuszahlung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_InfoDarlehensart
        '
        Me.but_InfoDarlehensart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoDarlehensart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoDarlehensart.Location = New System.Drawing.Point(427, 19)
        Me.but_InfoDarlehensart.Name = "but_InfoDarlehensart"
        Me.but_InfoDarlehensart.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoDarlehensart.TabIndex = 195
        Me.but_InfoDarlehensart.TabStop = False
        Me.but_InfoDarlehensart.Text = "i"
        Me.but_InfoDarlehensart.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(320, 316)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(18, 15)
        Me.Label34.TabIndex = 194
        Me.Label34.Text = "%"
        Me.Label34.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(101, 313)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(98, 15)
        Me.Label35.TabIndex = 193
        Me.Label35.Text = "(anf.) Effektivzins"
        Me.Label35.Visible = False
        '
        'txtpStartEffektivzins
        '
        Me.txtpStartEffektivzins.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtpStartEffektivzins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpStartEffektivzins.Location = New System.Drawing.Point(234, 313)
        Me.txtpStartEffektivzins.Name = "txtpStartEffektivzins"
        Me.txtpStartEffektivzins.Size = New System.Drawing.Size(80, 21)
        Me.txtpStartEffektivzins.TabIndex = 192
        Me.txtpStartEffektivzins.TabStop = False
        Me.txtpStartEffektivzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpStartEffektivzins.Visible = False
        '
        'but_InfoBearbGeb
        '
        Me.but_InfoBearbGeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoBearbGeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoBearbGeb.Location = New System.Drawing.Point(427, 140)
        Me.but_InfoBearbGeb.Name = "but_InfoBearbGeb"
        Me.but_InfoBearbGeb.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoBearbGeb.TabIndex = 190
        Me.but_InfoBearbGeb.TabStop = False
        Me.but_InfoBearbGeb.Text = "i"
        Me.but_InfoBearbGeb.UseVisualStyleBackColor = True
        '
        'but_InfoSchaetzGeb
        '
        Me.but_InfoSchaetzGeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoSchaetzGeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoSchaetzGeb.Location = New System.Drawing.Point(427, 166)
        Me.but_InfoSchaetzGeb.Name = "but_InfoSchaetzGeb"
        Me.but_InfoSchaetzGeb.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoSchaetzGeb.TabIndex = 189
        Me.but_InfoSchaetzGeb.TabStop = False
        Me.but_InfoSchaetzGeb.Text = "i"
        Me.but_InfoSchaetzGeb.UseVisualStyleBackColor = True
        '
        'txtpAuszahlungP
        '
        Me.txtpAuszahlungP.BackColor = System.Drawing.SystemColors.Window
        Me.txtpAuszahlungP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpAuszahlungP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtpAuszahlungP.Location = New System.Drawing.Point(234, 112)
        Me.txtpAuszahlungP.Name = "txtpAuszahlungP"
        Me.txtpAuszahlungP.Size = New System.Drawing.Size(53, 21)
        Me.txtpAuszahlungP.TabIndex = 4
        Me.txtpAuszahlungP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(288, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 15)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "%"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(119, 112)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(109, 21)
        Me.Label29.TabIndex = 185
        Me.Label29.Text = "Darl.Auszahlung"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpAnfangstilgungP1
        '
        Me.txtpAnfangstilgungP1.BackColor = System.Drawing.SystemColors.Window
        Me.txtpAnfangstilgungP1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpAnfangstilgungP1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtpAnfangstilgungP1.Location = New System.Drawing.Point(234, 365)
        Me.txtpAnfangstilgungP1.Name = "txtpAnfangstilgungP1"
        Me.txtpAnfangstilgungP1.Size = New System.Drawing.Size(80, 21)
        Me.txtpAnfangstilgungP1.TabIndex = 12
        Me.txtpAnfangstilgungP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwDisagio
        '
        Me.txtwDisagio.BackColor = System.Drawing.SystemColors.Window
        Me.txtwDisagio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwDisagio.Location = New System.Drawing.Point(308, 85)
        Me.txtwDisagio.Name = "txtwDisagio"
        Me.txtwDisagio.Size = New System.Drawing.Size(100, 21)
        Me.txtwDisagio.TabIndex = 3
        Me.txtwDisagio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(409, 88)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(14, 15)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "€"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(101, 281)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 20)
        Me.Label12.TabIndex = 182
        Me.Label12.Text = "Zinsberechnungsart"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(409, 142)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(14, 15)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "€"
        '
        'Label_3
        '
        Me.Label_3.AutoSize = True
        Me.Label_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3.Location = New System.Drawing.Point(116, 368)
        Me.Label_3.Name = "Label_3"
        Me.Label_3.Size = New System.Drawing.Size(116, 15)
        Me.Label_3.TabIndex = 164
        Me.Label_3.Text = "Anfangstilgung in %"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(409, 169)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 15)
        Me.Label18.TabIndex = 169
        Me.Label18.Text = "€"
        '
        'comiZinsberechnungsart
        '
        Me.comiZinsberechnungsart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.comiZinsberechnungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZinsberechnungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZinsberechnungsart.Enabled = False
        Me.comiZinsberechnungsart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZinsberechnungsart.Location = New System.Drawing.Point(234, 281)
        Me.comiZinsberechnungsart.Name = "comiZinsberechnungsart"
        Me.comiZinsberechnungsart.Size = New System.Drawing.Size(214, 21)
        Me.comiZinsberechnungsart.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(409, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 15)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "€"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(101, 202)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 20)
        Me.Label15.TabIndex = 180
        Me.Label15.Text = "Zinsen / Konditionen"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwGebuehr1A
        '
        Me.txtwGebuehr1A.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwGebuehr1A.Location = New System.Drawing.Point(308, 139)
        Me.txtwGebuehr1A.Name = "txtwGebuehr1A"
        Me.txtwGebuehr1A.Size = New System.Drawing.Size(100, 21)
        Me.txtwGebuehr1A.TabIndex = 6
        Me.txtwGebuehr1A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwGebuehr1B
        '
        Me.txtwGebuehr1B.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwGebuehr1B.Location = New System.Drawing.Point(308, 166)
        Me.txtwGebuehr1B.Name = "txtwGebuehr1B"
        Me.txtwGebuehr1B.Size = New System.Drawing.Size(100, 21)
        Me.txtwGebuehr1B.TabIndex = 8
        Me.txtwGebuehr1B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiStartIntervall
        '
        Me.comiStartIntervall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiStartIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiStartIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiStartIntervall.FormattingEnabled = True
        Me.comiStartIntervall.Location = New System.Drawing.Point(234, 419)
        Me.comiStartIntervall.Name = "comiStartIntervall"
        Me.comiStartIntervall.Size = New System.Drawing.Size(118, 23)
        Me.comiStartIntervall.TabIndex = 14
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rate.Location = New System.Drawing.Point(116, 395)
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Size = New System.Drawing.Size(33, 15)
        Me.Lbl_Rate.TabIndex = 20
        Me.Lbl_Rate.Text = "Rate"
        '
        'txtdfaellig1
        '
        Me.txtdfaellig1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdfaellig1.Location = New System.Drawing.Point(234, 448)
        Me.txtdfaellig1.Name = "txtdfaellig1"
        Me.txtdfaellig1.Size = New System.Drawing.Size(80, 21)
        Me.txtdfaellig1.TabIndex = 15
        Me.txtdfaellig1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwStartAnnuitaet
        '
        Me.txtwStartAnnuitaet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStartAnnuitaet.Location = New System.Drawing.Point(234, 392)
        Me.txtwStartAnnuitaet.Name = "txtwStartAnnuitaet"
        Me.txtwStartAnnuitaet.Size = New System.Drawing.Size(80, 21)
        Me.txtwStartAnnuitaet.TabIndex = 13
        Me.txtwStartAnnuitaet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Intervall
        '
        Me.Lbl_Intervall.AutoSize = True
        Me.Lbl_Intervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Intervall.Location = New System.Drawing.Point(116, 422)
        Me.Lbl_Intervall.Name = "Lbl_Intervall"
        Me.Lbl_Intervall.Size = New System.Drawing.Size(49, 15)
        Me.Lbl_Intervall.TabIndex = 21
        Me.Lbl_Intervall.Text = "Intervall"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(101, 341)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 20)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Rückzahlung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_5
        '
        Me.Label_5.AutoSize = True
        Me.Label_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_5.Location = New System.Drawing.Point(101, 453)
        Me.Label_5.Name = "Label_5"
        Me.Label_5.Size = New System.Drawing.Size(104, 15)
        Me.Label_5.TabIndex = 6
        Me.Label_5.Text = "Datum erste Rate"
        '
        'txtpGebuehrP1B
        '
        Me.txtpGebuehrP1B.BackColor = System.Drawing.SystemColors.Window
        Me.txtpGebuehrP1B.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpGebuehrP1B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtpGebuehrP1B.Location = New System.Drawing.Point(234, 166)
        Me.txtpGebuehrP1B.Name = "txtpGebuehrP1B"
        Me.txtpGebuehrP1B.Size = New System.Drawing.Size(53, 21)
        Me.txtpGebuehrP1B.TabIndex = 7
        Me.txtpGebuehrP1B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(288, 170)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 15)
        Me.Label14.TabIndex = 171
        Me.Label14.Text = "%"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(101, 166)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 21)
        Me.Label17.TabIndex = 168
        Me.Label17.Text = "Schätzgebühr"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(320, 230)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 15)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "%"
        '
        'txtpGebuehrP1A
        '
        Me.txtpGebuehrP1A.BackColor = System.Drawing.SystemColors.Window
        Me.txtpGebuehrP1A.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpGebuehrP1A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtpGebuehrP1A.Location = New System.Drawing.Point(234, 139)
        Me.txtpGebuehrP1A.Name = "txtpGebuehrP1A"
        Me.txtpGebuehrP1A.Size = New System.Drawing.Size(53, 21)
        Me.txtpGebuehrP1A.TabIndex = 5
        Me.txtpGebuehrP1A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(288, 143)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 15)
        Me.Label8.TabIndex = 162
        Me.Label8.Text = "%"
        '
        'txtpDisagioP
        '
        Me.txtpDisagioP.BackColor = System.Drawing.SystemColors.Window
        Me.txtpDisagioP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpDisagioP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtpDisagioP.Location = New System.Drawing.Point(234, 85)
        Me.txtpDisagioP.Name = "txtpDisagioP"
        Me.txtpDisagioP.Size = New System.Drawing.Size(53, 21)
        Me.txtpDisagioP.TabIndex = 2
        Me.txtpDisagioP.Text = "0"
        Me.txtpDisagioP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(288, 89)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(18, 15)
        Me.Label27.TabIndex = 159
        Me.Label27.Text = "%"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(101, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 21)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = "Bearbeitungsgebühr"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(119, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 21)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Disagio"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(320, 258)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(138, 13)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "kein Eintrag = variabler Zins"
        '
        'txtdStartZinsFestBis
        '
        Me.txtdStartZinsFestBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdStartZinsFestBis.Location = New System.Drawing.Point(234, 254)
        Me.txtdStartZinsFestBis.Name = "txtdStartZinsFestBis"
        Me.txtdStartZinsFestBis.Size = New System.Drawing.Size(80, 21)
        Me.txtdStartZinsFestBis.TabIndex = 10
        Me.txtdStartZinsFestBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(101, 257)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 15)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "fest bis"
        '
        'txtwStartwert
        '
        Me.txtwStartwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStartwert.Location = New System.Drawing.Point(234, 58)
        Me.txtwStartwert.Name = "txtwStartwert"
        Me.txtwStartwert.Size = New System.Drawing.Size(174, 21)
        Me.txtwStartwert.TabIndex = 1
        Me.txtwStartwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(101, 230)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 15)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Start-Zinssatz p.a. %"
        '
        'txtpStartzinssatz
        '
        Me.txtpStartzinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpStartzinssatz.Location = New System.Drawing.Point(234, 227)
        Me.txtpStartzinssatz.Name = "txtpStartzinssatz"
        Me.txtpStartzinssatz.Size = New System.Drawing.Size(80, 21)
        Me.txtpStartzinssatz.TabIndex = 9
        Me.txtpStartzinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(101, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 23)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Darlehensart"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiDarlTyp
        '
        Me.comiDarlTyp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiDarlTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiDarlTyp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiDarlTyp.FormattingEnabled = True
        Me.comiDarlTyp.Location = New System.Drawing.Point(234, 19)
        Me.comiDarlTyp.Name = "comiDarlTyp"
        Me.comiDarlTyp.Size = New System.Drawing.Size(189, 23)
        Me.comiDarlTyp.TabIndex = 0
        '
        'txtdVertragsende
        '
        Me.txtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsende.Location = New System.Drawing.Point(234, 477)
        Me.txtdVertragsende.Name = "txtdVertragsende"
        Me.txtdVertragsende.Size = New System.Drawing.Size(80, 21)
        Me.txtdVertragsende.TabIndex = 16
        Me.txtdVertragsende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'But_Abbrechen
        '
        Me.But_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Abbrechen.Location = New System.Drawing.Point(508, 538)
        Me.But_Abbrechen.Name = "But_Abbrechen"
        Me.But_Abbrechen.Size = New System.Drawing.Size(100, 23)
        Me.But_Abbrechen.TabIndex = 2
        Me.But_Abbrechen.Text = "Abbrechen"
        Me.But_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Image = My.Resources.Resources.tick
        Me.but_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_OK.Location = New System.Drawing.Point(379, 538)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(123, 23)
        Me.but_OK.TabIndex = 2
        Me.but_OK.Text = "Daten übernehmen"
        Me.but_OK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'Lbl_HinweisDatumErsteRate
        '
        Me.Lbl_HinweisDatumErsteRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_HinweisDatumErsteRate.Location = New System.Drawing.Point(320, 452)
        Me.Lbl_HinweisDatumErsteRate.Name = "Lbl_HinweisDatumErsteRate"
        Me.Lbl_HinweisDatumErsteRate.Size = New System.Drawing.Size(270, 13)
        Me.Lbl_HinweisDatumErsteRate.TabIndex = 201
        '
        'Form_DarlehenBerechnen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(620, 567)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.But_Abbrechen)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_DarlehenBerechnen"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Darlehen berechnen"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Zinsen As System.Windows.Forms.Label
    Friend WithEvents lbl_Darlehensende As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblwAuszahlung As System.Windows.Forms.Label
    Friend WithEvents but_InfoDarlehensart As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtpStartEffektivzins As System.Windows.Forms.TextBox
    Friend WithEvents but_InfoBearbGeb As System.Windows.Forms.Button
    Friend WithEvents but_InfoSchaetzGeb As System.Windows.Forms.Button
    Friend WithEvents txtpAuszahlungP As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtpAnfangstilgungP1 As System.Windows.Forms.TextBox
    Friend WithEvents txtwDisagio As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label_3 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents comiZinsberechnungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtwGebuehr1A As System.Windows.Forms.TextBox
    Friend WithEvents txtwGebuehr1B As System.Windows.Forms.TextBox
    Friend WithEvents comiStartIntervall As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents txtdfaellig1 As System.Windows.Forms.TextBox
    Friend WithEvents txtwStartAnnuitaet As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Intervall As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_5 As System.Windows.Forms.Label
    Friend WithEvents txtpGebuehrP1B As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtpGebuehrP1A As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtpDisagioP As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents but_Berechnen1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtdStartZinsFestBis As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtwStartwert As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtpStartzinssatz As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents comiDarlTyp As System.Windows.Forms.ComboBox
    Friend WithEvents txtdVertragsende As System.Windows.Forms.TextBox
    Friend WithEvents But_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents Lbl_HinweisDatumErsteRate As System.Windows.Forms.Label
End Class
