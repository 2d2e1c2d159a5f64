<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Grundpfandrecht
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
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtiRangstelle = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.comiArt = New System.Windows.Forms.ComboBox
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Betrag = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtdDatumEintrag = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_sText = New System.Windows.Forms.TextBox
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.but_Details = New System.Windows.Forms.Button
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.but_WahlNeu1 = New System.Windows.Forms.Button
        Me.but_Details1 = New System.Windows.Forms.Button
        Me.lbl_Vertragspartner1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.But_loeschen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtwbeansprucht = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtwfrei = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(12, 241)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 15)
        Me.Label34.TabIndex = 131
        Me.Label34.Text = "Bemerkungen"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtiRangstelle
        '
        Me.txtiRangstelle.Location = New System.Drawing.Point(169, 20)
        Me.txtiRangstelle.Name = "txtiRangstelle"
        Me.txtiRangstelle.Size = New System.Drawing.Size(35, 21)
        Me.txtiRangstelle.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(67, 15)
        Me.Label32.TabIndex = 130
        Me.Label32.Text = "Rangstelle"
        '
        'comiArt
        '
        Me.comiArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt.FormattingEnabled = True
        Me.comiArt.Location = New System.Drawing.Point(169, 47)
        Me.comiArt.MaxDropDownItems = 20
        Me.comiArt.Name = "comiArt"
        Me.comiArt.Size = New System.Drawing.Size(250, 23)
        Me.comiArt.TabIndex = 1
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Location = New System.Drawing.Point(169, 76)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 2
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 15)
        Me.Label3.TabIndex = 126
        Me.Label3.Text = "Art d. Grundpfandrechts"
        '
        'Betrag
        '
        Me.Betrag.AutoSize = True
        Me.Betrag.Location = New System.Drawing.Point(13, 79)
        Me.Betrag.Name = "Betrag"
        Me.Betrag.Size = New System.Drawing.Size(37, 15)
        Me.Betrag.TabIndex = 123
        Me.Betrag.Text = "Höhe"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(275, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 15)
        Me.Label2.TabIndex = 133
        Me.Label2.Text = "€"
        '
        'txtdDatumEintrag
        '
        Me.txtdDatumEintrag.Location = New System.Drawing.Point(169, 103)
        Me.txtdDatumEintrag.Name = "txtdDatumEintrag"
        Me.txtdDatumEintrag.Size = New System.Drawing.Size(100, 21)
        Me.txtdDatumEintrag.TabIndex = 3
        Me.txtdDatumEintrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 15)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Datum Eintrag"
        '
        'txt_sText
        '
        Me.txt_sText.Location = New System.Drawing.Point(171, 238)
        Me.txt_sText.MaxLength = 255
        Me.txt_sText.Multiline = True
        Me.txt_sText.Name = "txt_sText"
        Me.txt_sText.Size = New System.Drawing.Size(300, 105)
        Me.txt_sText.TabIndex = 7
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_WahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu.Location = New System.Drawing.Point(169, 154)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(54, 18)
        Me.but_WahlNeu.TabIndex = 5
        Me.but_WahlNeu.Text = "Wahl | Neu"
        '
        'but_Details
        '
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Location = New System.Drawing.Point(227, 154)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(42, 18)
        Me.but_Details.TabIndex = 6
        Me.but_Details.Text = "Details"
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(169, 130)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(250, 21)
        Me.lbl_Vertragspartner.TabIndex = 4
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 15)
        Me.Label4.TabIndex = 430
        Me.Label4.Text = "Gläubiger"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_WahlNeu1
        '
        Me.but_WahlNeu1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_WahlNeu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu1.Location = New System.Drawing.Point(167, 32)
        Me.but_WahlNeu1.Name = "but_WahlNeu1"
        Me.but_WahlNeu1.Size = New System.Drawing.Size(54, 18)
        Me.but_WahlNeu1.TabIndex = 2
        Me.but_WahlNeu1.Text = "Wahl | Neu"
        '
        'but_Details1
        '
        Me.but_Details1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Details1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details1.Location = New System.Drawing.Point(224, 32)
        Me.but_Details1.Name = "but_Details1"
        Me.but_Details1.Size = New System.Drawing.Size(43, 18)
        Me.but_Details1.TabIndex = 1
        Me.but_Details1.Text = "Details"
        '
        'lbl_Vertragspartner1
        '
        Me.lbl_Vertragspartner1.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Vertragspartner1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Vertragspartner1.Location = New System.Drawing.Point(167, 8)
        Me.lbl_Vertragspartner1.Name = "lbl_Vertragspartner1"
        Me.lbl_Vertragspartner1.Size = New System.Drawing.Size(250, 21)
        Me.lbl_Vertragspartner1.TabIndex = 0
        Me.lbl_Vertragspartner1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(11, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(158, 42)
        Me.Label6.TabIndex = 434
        Me.Label6.Text = "ursprüngl. Gläubiger bei abgetretener Grundschuld"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_Vertragspartner1)
        Me.Panel1.Controls.Add(Me.but_WahlNeu1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.but_Details1)
        Me.Panel1.Location = New System.Drawing.Point(2, 178)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(449, 54)
        Me.Panel1.TabIndex = 435
        Me.Panel1.Visible = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(0, 381)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(500, 2)
        Me.Label14.TabIndex = 439
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_abbrechen.Location = New System.Drawing.Point(409, 390)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 11
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_ok.Location = New System.Drawing.Point(329, 390)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 10
        Me.but_ok.Text = "&OK"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(197, 390)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 438
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'But_loeschen
        '
        Me.But_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_loeschen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.But_loeschen.Location = New System.Drawing.Point(12, 390)
        Me.But_loeschen.Name = "But_loeschen"
        Me.But_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.But_loeschen.TabIndex = 436
        Me.But_loeschen.TabStop = False
        Me.But_loeschen.Text = "Löschen"
        Me.But_loeschen.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(277, 352)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 15)
        Me.Label1.TabIndex = 442
        Me.Label1.Text = "€"
        Me.Label1.Visible = False
        '
        'txtwbeansprucht
        '
        Me.txtwbeansprucht.Enabled = False
        Me.txtwbeansprucht.Location = New System.Drawing.Point(171, 349)
        Me.txtwbeansprucht.Name = "txtwbeansprucht"
        Me.txtwbeansprucht.Size = New System.Drawing.Size(100, 21)
        Me.txtwbeansprucht.TabIndex = 8
        Me.txtwbeansprucht.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwbeansprucht.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 352)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 15)
        Me.Label7.TabIndex = 440
        Me.Label7.Text = "Beansprucht"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(457, 352)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 15)
        Me.Label8.TabIndex = 445
        Me.Label8.Text = "€"
        Me.Label8.Visible = False
        '
        'txtwfrei
        '
        Me.txtwfrei.Enabled = False
        Me.txtwfrei.Location = New System.Drawing.Point(351, 349)
        Me.txtwfrei.Name = "txtwfrei"
        Me.txtwfrei.Size = New System.Drawing.Size(100, 21)
        Me.txtwfrei.TabIndex = 9
        Me.txtwfrei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwfrei.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(317, 352)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 15)
        Me.Label9.TabIndex = 443
        Me.Label9.Text = "Frei"
        Me.Label9.Visible = False
        '
        'Form_Grundpfandrecht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 421)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtwfrei)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtwbeansprucht)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.But_loeschen)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.but_WahlNeu)
        Me.Controls.Add(Me.but_Details)
        Me.Controls.Add(Me.lbl_Vertragspartner)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_sText)
        Me.Controls.Add(Me.txtdDatumEintrag)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtiRangstelle)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.comiArt)
        Me.Controls.Add(Me.txtwBetrag)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Betrag)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Grundpfandrecht"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grundpfandrecht"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtiRangstelle As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents comiArt As System.Windows.Forms.ComboBox
    Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Betrag As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtdDatumEintrag As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_sText As System.Windows.Forms.TextBox
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents but_WahlNeu1 As System.Windows.Forms.Button
    Friend WithEvents but_Details1 As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragspartner1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents But_loeschen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtwbeansprucht As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtwfrei As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
