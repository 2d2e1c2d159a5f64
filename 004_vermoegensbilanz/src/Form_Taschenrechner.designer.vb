<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Taschenrechner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Taschenrechner))
        Me.txt_zahl = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.But_1 = New System.Windows.Forms.Button
        Me.But_2 = New System.Windows.Forms.Button
        Me.But_3 = New System.Windows.Forms.Button
        Me.But_4 = New System.Windows.Forms.Button
        Me.But_5 = New System.Windows.Forms.Button
        Me.But_6 = New System.Windows.Forms.Button
        Me.But_7 = New System.Windows.Forms.Button
        Me.But_8 = New System.Windows.Forms.Button
        Me.But_9 = New System.Windows.Forms.Button
        Me.But_0 = New System.Windows.Forms.Button
        Me.But_komma = New System.Windows.Forms.Button
        Me.But_Plus = New System.Windows.Forms.Button
        Me.but_Minus = New System.Windows.Forms.Button
        Me.But_Enter = New System.Windows.Forms.Button
        Me.But_Mulitiplizieren = New System.Windows.Forms.Button
        Me.But_Dividieren = New System.Windows.Forms.Button
        Me.but_Einfuegen = New System.Windows.Forms.Button
        Me.txt_pmmd = New System.Windows.Forms.TextBox
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.but_Prozent = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.rad_Whrg = New System.Windows.Forms.RadioButton
        Me.Rad_Zahl = New System.Windows.Forms.RadioButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.but_merken = New System.Windows.Forms.Button
        Me.but_MerkEingfuegen = New System.Windows.Forms.Button
        Me.lbl_merke = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.but_DMtoEUR = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_zahl
        '
        Me.txt_zahl.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_zahl.Location = New System.Drawing.Point(22, 0)
        Me.txt_zahl.Name = "txt_zahl"
        Me.txt_zahl.Size = New System.Drawing.Size(151, 22)
        Me.txt_zahl.TabIndex = 0
        Me.txt_zahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(173, 132)
        Me.ListBox1.TabIndex = 2
        '
        'But_1
        '
        Me.But_1.Location = New System.Drawing.Point(0, 28)
        Me.But_1.Name = "But_1"
        Me.But_1.Size = New System.Drawing.Size(35, 30)
        Me.But_1.TabIndex = 2
        Me.But_1.TabStop = False
        Me.But_1.Text = "1"
        Me.But_1.UseVisualStyleBackColor = True
        '
        'But_2
        '
        Me.But_2.Location = New System.Drawing.Point(35, 28)
        Me.But_2.Name = "But_2"
        Me.But_2.Size = New System.Drawing.Size(35, 30)
        Me.But_2.TabIndex = 2
        Me.But_2.TabStop = False
        Me.But_2.Text = "2"
        Me.But_2.UseVisualStyleBackColor = True
        '
        'But_3
        '
        Me.But_3.Location = New System.Drawing.Point(70, 28)
        Me.But_3.Name = "But_3"
        Me.But_3.Size = New System.Drawing.Size(35, 30)
        Me.But_3.TabIndex = 2
        Me.But_3.TabStop = False
        Me.But_3.Text = "3"
        Me.But_3.UseVisualStyleBackColor = True
        '
        'But_4
        '
        Me.But_4.Location = New System.Drawing.Point(0, 57)
        Me.But_4.Name = "But_4"
        Me.But_4.Size = New System.Drawing.Size(35, 30)
        Me.But_4.TabIndex = 2
        Me.But_4.TabStop = False
        Me.But_4.Text = "4"
        Me.But_4.UseVisualStyleBackColor = True
        '
        'But_5
        '
        Me.But_5.Location = New System.Drawing.Point(35, 57)
        Me.But_5.Name = "But_5"
        Me.But_5.Size = New System.Drawing.Size(35, 30)
        Me.But_5.TabIndex = 2
        Me.But_5.TabStop = False
        Me.But_5.Text = "5"
        Me.But_5.UseVisualStyleBackColor = True
        '
        'But_6
        '
        Me.But_6.Location = New System.Drawing.Point(70, 57)
        Me.But_6.Name = "But_6"
        Me.But_6.Size = New System.Drawing.Size(35, 30)
        Me.But_6.TabIndex = 2
        Me.But_6.TabStop = False
        Me.But_6.Text = "6"
        Me.But_6.UseVisualStyleBackColor = True
        '
        'But_7
        '
        Me.But_7.Location = New System.Drawing.Point(0, 86)
        Me.But_7.Name = "But_7"
        Me.But_7.Size = New System.Drawing.Size(35, 30)
        Me.But_7.TabIndex = 2
        Me.But_7.TabStop = False
        Me.But_7.Text = "7"
        Me.But_7.UseVisualStyleBackColor = True
        '
        'But_8
        '
        Me.But_8.Location = New System.Drawing.Point(35, 86)
        Me.But_8.Name = "But_8"
        Me.But_8.Size = New System.Drawing.Size(35, 30)
        Me.But_8.TabIndex = 2
        Me.But_8.TabStop = False
        Me.But_8.Text = "8"
        Me.But_8.UseVisualStyleBackColor = True
        '
        'But_9
        '
        Me.But_9.Location = New System.Drawing.Point(70, 86)
        Me.But_9.Name = "But_9"
        Me.But_9.Size = New System.Drawing.Size(35, 30)
        Me.But_9.TabIndex = 2
        Me.But_9.TabStop = False
        Me.But_9.Text = "9"
        Me.But_9.UseVisualStyleBackColor = True
        '
        'But_0
        '
        Me.But_0.Location = New System.Drawing.Point(0, 117)
        Me.But_0.Name = "But_0"
        Me.But_0.Size = New System.Drawing.Size(70, 23)
        Me.But_0.TabIndex = 2
        Me.But_0.TabStop = False
        Me.But_0.Text = "0"
        Me.But_0.UseVisualStyleBackColor = True
        '
        'But_komma
        '
        Me.But_komma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_komma.Location = New System.Drawing.Point(75, 117)
        Me.But_komma.Name = "But_komma"
        Me.But_komma.Size = New System.Drawing.Size(30, 23)
        Me.But_komma.TabIndex = 2
        Me.But_komma.TabStop = False
        Me.But_komma.Text = ","
        Me.But_komma.UseVisualStyleBackColor = True
        '
        'But_Plus
        '
        Me.But_Plus.Location = New System.Drawing.Point(111, 57)
        Me.But_Plus.Name = "But_Plus"
        Me.But_Plus.Size = New System.Drawing.Size(30, 59)
        Me.But_Plus.TabIndex = 3
        Me.But_Plus.TabStop = False
        Me.But_Plus.Text = "+"
        Me.But_Plus.UseVisualStyleBackColor = True
        '
        'but_Minus
        '
        Me.but_Minus.Location = New System.Drawing.Point(143, 86)
        Me.but_Minus.Name = "but_Minus"
        Me.but_Minus.Size = New System.Drawing.Size(30, 30)
        Me.but_Minus.TabIndex = 3
        Me.but_Minus.TabStop = False
        Me.but_Minus.Text = "-"
        Me.but_Minus.UseVisualStyleBackColor = True
        '
        'But_Enter
        '
        Me.But_Enter.Location = New System.Drawing.Point(111, 117)
        Me.But_Enter.Name = "But_Enter"
        Me.But_Enter.Size = New System.Drawing.Size(62, 23)
        Me.But_Enter.TabIndex = 3
        Me.But_Enter.TabStop = False
        Me.But_Enter.Text = "= Enter"
        Me.But_Enter.UseVisualStyleBackColor = True
        '
        'But_Mulitiplizieren
        '
        Me.But_Mulitiplizieren.Location = New System.Drawing.Point(111, 28)
        Me.But_Mulitiplizieren.Name = "But_Mulitiplizieren"
        Me.But_Mulitiplizieren.Size = New System.Drawing.Size(30, 30)
        Me.But_Mulitiplizieren.TabIndex = 2
        Me.But_Mulitiplizieren.TabStop = False
        Me.But_Mulitiplizieren.Text = "x"
        Me.But_Mulitiplizieren.UseVisualStyleBackColor = True
        '
        'But_Dividieren
        '
        Me.But_Dividieren.Location = New System.Drawing.Point(143, 28)
        Me.But_Dividieren.Name = "But_Dividieren"
        Me.But_Dividieren.Size = New System.Drawing.Size(30, 30)
        Me.But_Dividieren.TabIndex = 2
        Me.But_Dividieren.TabStop = False
        Me.But_Dividieren.Text = "/"
        Me.But_Dividieren.UseVisualStyleBackColor = True
        '
        'but_Einfuegen
        '
        Me.but_Einfuegen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Einfuegen.Location = New System.Drawing.Point(201, 263)
        Me.but_Einfuegen.Name = "but_Einfuegen"
        Me.but_Einfuegen.Size = New System.Drawing.Size(39, 24)
        Me.but_Einfuegen.TabIndex = 1
        Me.but_Einfuegen.Text = "OK"
        Me.but_Einfuegen.UseVisualStyleBackColor = True
        '
        'txt_pmmd
        '
        Me.txt_pmmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_pmmd.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pmmd.Location = New System.Drawing.Point(0, 0)
        Me.txt_pmmd.Name = "txt_pmmd"
        Me.txt_pmmd.ReadOnly = True
        Me.txt_pmmd.Size = New System.Drawing.Size(23, 22)
        Me.txt_pmmd.TabIndex = 5
        Me.txt_pmmd.TabStop = False
        Me.txt_pmmd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'but_Loeschen
        '
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(201, 41)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(78, 23)
        Me.but_Loeschen.TabIndex = 6
        Me.but_Loeschen.TabStop = False
        Me.but_Loeschen.Text = "Zeile löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.but_Prozent)
        Me.Panel1.Controls.Add(Me.txt_pmmd)
        Me.Panel1.Controls.Add(Me.But_1)
        Me.Panel1.Controls.Add(Me.txt_zahl)
        Me.Panel1.Controls.Add(Me.But_2)
        Me.Panel1.Controls.Add(Me.But_3)
        Me.Panel1.Controls.Add(Me.But_4)
        Me.Panel1.Controls.Add(Me.But_5)
        Me.Panel1.Controls.Add(Me.But_Enter)
        Me.Panel1.Controls.Add(Me.But_6)
        Me.Panel1.Controls.Add(Me.but_Minus)
        Me.Panel1.Controls.Add(Me.But_7)
        Me.Panel1.Controls.Add(Me.But_Plus)
        Me.Panel1.Controls.Add(Me.But_8)
        Me.Panel1.Controls.Add(Me.But_0)
        Me.Panel1.Controls.Add(Me.But_9)
        Me.Panel1.Controls.Add(Me.But_komma)
        Me.Panel1.Controls.Add(Me.But_Mulitiplizieren)
        Me.Panel1.Controls.Add(Me.But_Dividieren)
        Me.Panel1.Location = New System.Drawing.Point(12, 149)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(173, 148)
        Me.Panel1.TabIndex = 0
        '
        'but_Prozent
        '
        Me.but_Prozent.Location = New System.Drawing.Point(143, 57)
        Me.but_Prozent.Name = "but_Prozent"
        Me.but_Prozent.Size = New System.Drawing.Size(30, 30)
        Me.but_Prozent.TabIndex = 6
        Me.but_Prozent.TabStop = False
        Me.but_Prozent.Text = "%"
        Me.but_Prozent.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(201, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.TabStop = False
        Me.Button1.Text = "Alles löschen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'rad_Whrg
        '
        Me.rad_Whrg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_Whrg.AutoSize = True
        Me.rad_Whrg.Checked = True
        Me.rad_Whrg.Location = New System.Drawing.Point(204, 180)
        Me.rad_Whrg.Name = "rad_Whrg"
        Me.rad_Whrg.Size = New System.Drawing.Size(69, 17)
        Me.rad_Whrg.TabIndex = 7
        Me.rad_Whrg.TabStop = True
        Me.rad_Whrg.Text = "Währung"
        Me.rad_Whrg.UseVisualStyleBackColor = True
        '
        'Rad_Zahl
        '
        Me.Rad_Zahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Rad_Zahl.AutoSize = True
        Me.Rad_Zahl.Location = New System.Drawing.Point(204, 203)
        Me.Rad_Zahl.Name = "Rad_Zahl"
        Me.Rad_Zahl.Size = New System.Drawing.Size(46, 17)
        Me.Rad_Zahl.TabIndex = 7
        Me.Rad_Zahl.Text = "Zahl"
        Me.Rad_Zahl.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(240, 263)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(39, 24)
        Me.Button2.TabIndex = 8
        Me.Button2.TabStop = False
        Me.Button2.Text = "Abbr"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'but_merken
        '
        Me.but_merken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_merken.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_merken.Location = New System.Drawing.Point(201, 106)
        Me.but_merken.Name = "but_merken"
        Me.but_merken.Size = New System.Drawing.Size(78, 23)
        Me.but_merken.TabIndex = 9
        Me.but_merken.TabStop = False
        Me.but_merken.Text = "Erg. merken"
        Me.but_merken.UseVisualStyleBackColor = True
        '
        'but_MerkEingfuegen
        '
        Me.but_MerkEingfuegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_MerkEingfuegen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_MerkEingfuegen.Location = New System.Drawing.Point(201, 148)
        Me.but_MerkEingfuegen.Name = "but_MerkEingfuegen"
        Me.but_MerkEingfuegen.Size = New System.Drawing.Size(78, 23)
        Me.but_MerkEingfuegen.TabIndex = 10
        Me.but_MerkEingfuegen.TabStop = False
        Me.but_MerkEingfuegen.Text = "< einfügen"
        Me.but_MerkEingfuegen.UseVisualStyleBackColor = True
        '
        'lbl_merke
        '
        Me.lbl_merke.BackColor = System.Drawing.Color.Transparent
        Me.lbl_merke.Location = New System.Drawing.Point(204, 131)
        Me.lbl_merke.Name = "lbl_merke"
        Me.lbl_merke.Size = New System.Drawing.Size(75, 16)
        Me.lbl_merke.TabIndex = 11
        Me.lbl_merke.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(193, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 275)
        Me.Label1.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(199, 98)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(81, 75)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'but_DMtoEUR
        '
        Me.but_DMtoEUR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_DMtoEUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_DMtoEUR.Location = New System.Drawing.Point(201, 181)
        Me.but_DMtoEUR.Name = "but_DMtoEUR"
        Me.but_DMtoEUR.Size = New System.Drawing.Size(78, 23)
        Me.but_DMtoEUR.TabIndex = 15
        Me.but_DMtoEUR.TabStop = False
        Me.but_DMtoEUR.Text = "DM --> EUR"
        Me.but_DMtoEUR.UseVisualStyleBackColor = True
        '
        'Form_Taschenrechner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(286, 300)
        Me.Controls.Add(Me.but_DMtoEUR)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_merke)
        Me.Controls.Add(Me.but_MerkEingfuegen)
        Me.Controls.Add(Me.but_merken)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Rad_Zahl)
        Me.Controls.Add(Me.rad_Whrg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_Einfuegen)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 1000)
        Me.MinimizeBox = False
        Me.Name = "Form_Taschenrechner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Taschenrechner"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_zahl As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents But_1 As System.Windows.Forms.Button
    Friend WithEvents But_2 As System.Windows.Forms.Button
    Friend WithEvents But_3 As System.Windows.Forms.Button
    Friend WithEvents But_4 As System.Windows.Forms.Button
    Friend WithEvents But_5 As System.Windows.Forms.Button
    Friend WithEvents But_6 As System.Windows.Forms.Button
    Friend WithEvents But_7 As System.Windows.Forms.Button
    Friend WithEvents But_8 As System.Windows.Forms.Button
    Friend WithEvents But_9 As System.Windows.Forms.Button
    Friend WithEvents But_0 As System.Windows.Forms.Button
    Friend WithEvents But_komma As System.Windows.Forms.Button
    Friend WithEvents But_Plus As System.Windows.Forms.Button
    Friend WithEvents but_Minus As System.Windows.Forms.Button
    Friend WithEvents But_Enter As System.Windows.Forms.Button
    Friend WithEvents But_Mulitiplizieren As System.Windows.Forms.Button
    Friend WithEvents But_Dividieren As System.Windows.Forms.Button
    Friend WithEvents but_Einfuegen As System.Windows.Forms.Button
    Friend WithEvents txt_pmmd As System.Windows.Forms.TextBox
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents rad_Whrg As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Zahl As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents but_merken As System.Windows.Forms.Button
    Friend WithEvents but_MerkEingfuegen As System.Windows.Forms.Button
    Friend WithEvents lbl_merke As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_Prozent As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents but_DMtoEUR As System.Windows.Forms.Button
End Class
