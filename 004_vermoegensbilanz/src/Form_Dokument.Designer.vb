<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Dokument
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Dokument))
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chk_Verknuepfung = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Com_Art = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.but_DateiWaehlen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbl_loeschen = New System.Windows.Forms.Label
        Me.lbl_PfadDatei = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.But_anzeigen = New System.Windows.Forms.Button
        Me.but_TextdokumentAnlegen = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.dtp_Datum = New System.Windows.Forms.DateTimePicker
        Me.LabelHinweis = New System.Windows.Forms.Label
        Me.Labelgroesse = New System.Windows.Forms.Label
        Me.but_Scannen = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(114, 142)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(312, 21)
        Me.txt_Bezeichnung.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Bezeichnung"
        '
        'chk_Verknuepfung
        '
        Me.chk_Verknuepfung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Verknuepfung.Location = New System.Drawing.Point(114, 231)
        Me.chk_Verknuepfung.Name = "chk_Verknuepfung"
        Me.chk_Verknuepfung.Size = New System.Drawing.Size(281, 34)
        Me.chk_Verknuepfung.TabIndex = 5
        Me.chk_Verknuepfung.Text = "Programm merkt sich nur den Pfad zur Datei."
        Me.chk_Verknuepfung.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 239)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "nur verknüpfen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Datei"
        '
        'Com_Art
        '
        Me.Com_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Art.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Art.FormattingEnabled = True
        Me.Com_Art.Location = New System.Drawing.Point(114, 169)
        Me.Com_Art.Name = "Com_Art"
        Me.Com_Art.Size = New System.Drawing.Size(216, 23)
        Me.Com_Art.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(18, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Art"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 201)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Datum"
        '
        'but_DateiWaehlen
        '
        Me.but_DateiWaehlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DateiWaehlen.Location = New System.Drawing.Point(114, 101)
        Me.but_DateiWaehlen.Name = "but_DateiWaehlen"
        Me.but_DateiWaehlen.Size = New System.Drawing.Size(104, 25)
        Me.but_DateiWaehlen.TabIndex = 0
        Me.but_DateiWaehlen.Text = "wählen"
        Me.but_DateiWaehlen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(307, 304)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(90, 23)
        Me.but_OK.TabIndex = 6
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(403, 304)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(90, 23)
        Me.but_Abbrechen.TabIndex = 7
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(0, 295)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(509, 2)
        Me.Label7.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(221, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 15)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "(z. B. Vertragsdatum)"
        '
        'lbl_loeschen
        '
        Me.lbl_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_loeschen.AutoSize = True
        Me.lbl_loeschen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_loeschen.Location = New System.Drawing.Point(184, 308)
        Me.lbl_loeschen.Name = "lbl_loeschen"
        Me.lbl_loeschen.Size = New System.Drawing.Size(117, 15)
        Me.lbl_loeschen.TabIndex = 31
        Me.lbl_loeschen.Text = "wirklich entfernen?"
        Me.lbl_loeschen.Visible = False
        '
        'lbl_PfadDatei
        '
        Me.lbl_PfadDatei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PfadDatei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_PfadDatei.Location = New System.Drawing.Point(114, 77)
        Me.lbl_PfadDatei.Name = "lbl_PfadDatei"
        Me.lbl_PfadDatei.Size = New System.Drawing.Size(312, 21)
        Me.lbl_PfadDatei.TabIndex = 33
        Me.lbl_PfadDatei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(130, 256)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(237, 12)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "(Standard: die Datei wird in ein Datenverzeichnis kopiert)"
        '
        'But_anzeigen
        '
        Me.But_anzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_anzeigen.Enabled = False
        Me.But_anzeigen.Location = New System.Drawing.Point(336, 101)
        Me.But_anzeigen.Name = "But_anzeigen"
        Me.But_anzeigen.Size = New System.Drawing.Size(90, 25)
        Me.But_anzeigen.TabIndex = 1
        Me.But_anzeigen.Text = "anzeigen"
        Me.But_anzeigen.UseVisualStyleBackColor = True
        '
        'but_TextdokumentAnlegen
        '
        Me.but_TextdokumentAnlegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_TextdokumentAnlegen.Location = New System.Drawing.Point(12, 304)
        Me.but_TextdokumentAnlegen.Name = "but_TextdokumentAnlegen"
        Me.but_TextdokumentAnlegen.Size = New System.Drawing.Size(132, 23)
        Me.but_TextdokumentAnlegen.TabIndex = 8
        Me.but_TextdokumentAnlegen.TabStop = False
        Me.but_TextdokumentAnlegen.Text = "Textdokument erstellen"
        Me.but_TextdokumentAnlegen.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(0, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(514, 2)
        Me.Label10.TabIndex = 33
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(505, 48)
        Me.Panel1.TabIndex = 38
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(65, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(169, 23)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Dokumente"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 37)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'dtp_Datum
        '
        Me.dtp_Datum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Datum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Datum.Location = New System.Drawing.Point(114, 198)
        Me.dtp_Datum.Name = "dtp_Datum"
        Me.dtp_Datum.Size = New System.Drawing.Size(104, 21)
        Me.dtp_Datum.TabIndex = 4
        '
        'LabelHinweis
        '
        Me.LabelHinweis.AutoSize = True
        Me.LabelHinweis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHinweis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelHinweis.Location = New System.Drawing.Point(111, 276)
        Me.LabelHinweis.Name = "LabelHinweis"
        Me.LabelHinweis.Size = New System.Drawing.Size(208, 16)
        Me.LabelHinweis.TabIndex = 39
        Me.LabelHinweis.Text = "Komprimiere Datei. Bitte warten ..."
        Me.LabelHinweis.Visible = False
        '
        'Labelgroesse
        '
        Me.Labelgroesse.Location = New System.Drawing.Point(430, 77)
        Me.Labelgroesse.Name = "Labelgroesse"
        Me.Labelgroesse.Size = New System.Drawing.Size(67, 21)
        Me.Labelgroesse.TabIndex = 40
        Me.Labelgroesse.Text = "0.0 MB"
        Me.Labelgroesse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Scannen
        '
        Me.but_Scannen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Scannen.Enabled = False
        Me.but_Scannen.Location = New System.Drawing.Point(224, 101)
        Me.but_Scannen.Name = "but_Scannen"
        Me.but_Scannen.Size = New System.Drawing.Size(104, 25)
        Me.but_Scannen.TabIndex = 41
        Me.but_Scannen.Text = "scannen"
        Me.but_Scannen.UseVisualStyleBackColor = True
        '
        'Form_Dokument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 335)
        Me.Controls.Add(Me.but_Scannen)
        Me.Controls.Add(Me.Labelgroesse)
        Me.Controls.Add(Me.LabelHinweis)
        Me.Controls.Add(Me.but_TextdokumentAnlegen)
        Me.Controls.Add(Me.dtp_Datum)
        Me.Controls.Add(Me.But_anzeigen)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbl_PfadDatei)
        Me.Controls.Add(Me.lbl_loeschen)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_DateiWaehlen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Com_Art)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chk_Verknuepfung)
        Me.Controls.Add(Me.txt_Bezeichnung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Dokument"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Verknüpfung mit Dokument"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_Verknuepfung As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Com_Art As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents but_DateiWaehlen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_loeschen As System.Windows.Forms.Label
    Friend WithEvents lbl_PfadDatei As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents But_anzeigen As System.Windows.Forms.Button
    Friend WithEvents but_TextdokumentAnlegen As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents dtp_Datum As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelHinweis As System.Windows.Forms.Label
    Friend WithEvents Labelgroesse As System.Windows.Forms.Label
    Friend WithEvents but_Scannen As System.Windows.Forms.Button
End Class
