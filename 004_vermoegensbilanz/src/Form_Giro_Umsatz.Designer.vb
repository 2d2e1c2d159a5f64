<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Giro_Umsatz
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Buchungsdatum = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbl_Valuta = New System.Windows.Forms.Label
        Me.lbl_Betrag = New System.Windows.Forms.Label
        Me.lbl_Saldo = New System.Windows.Forms.Label
        Me.lbl_Waehrung = New System.Windows.Forms.Label
        Me.lbl_Vorgang = New System.Windows.Forms.Label
        Me.lbl_Verwendungszweck = New System.Windows.Forms.Label
        Me.lbl_Sonstiges = New System.Windows.Forms.Label
        Me.lbl_Beguenstigter = New System.Windows.Forms.Label
        Me.lbl_Konto = New System.Windows.Forms.Label
        Me.lbl_BLZ = New System.Windows.Forms.Label
        Me.lbl_Kategorie = New System.Windows.Forms.Label
        Me.but_ok = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_BLZ_Klartext = New System.Windows.Forms.Button
        Me.LabelBLZKlartext = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Buchungsdatum"
        '
        'lbl_Buchungsdatum
        '
        Me.lbl_Buchungsdatum.BackColor = System.Drawing.Color.White
        Me.lbl_Buchungsdatum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Buchungsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Buchungsdatum.Location = New System.Drawing.Point(232, 12)
        Me.lbl_Buchungsdatum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Buchungsdatum.Name = "lbl_Buchungsdatum"
        Me.lbl_Buchungsdatum.Size = New System.Drawing.Size(133, 28)
        Me.lbl_Buchungsdatum.TabIndex = 1
        Me.lbl_Buchungsdatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 46)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Wert, Valuta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 74)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Betrag"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 102)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Saldo nach Buchung"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 130)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Buchungstext, Vorgang"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 161)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Verwendungszweck"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 326)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 17)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Sonstiges"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 241)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Begünstigter / Auftraggeber"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 298)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 17)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Bankleitzahl"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(20, 354)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Kategorie"
        Me.Label13.Visible = False
        '
        'lbl_Valuta
        '
        Me.lbl_Valuta.BackColor = System.Drawing.Color.White
        Me.lbl_Valuta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Valuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Valuta.Location = New System.Drawing.Point(232, 41)
        Me.lbl_Valuta.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Valuta.Name = "lbl_Valuta"
        Me.lbl_Valuta.Size = New System.Drawing.Size(133, 28)
        Me.lbl_Valuta.TabIndex = 1
        Me.lbl_Valuta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Betrag
        '
        Me.lbl_Betrag.BackColor = System.Drawing.Color.White
        Me.lbl_Betrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Betrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Betrag.Location = New System.Drawing.Point(232, 69)
        Me.lbl_Betrag.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Betrag.Name = "lbl_Betrag"
        Me.lbl_Betrag.Size = New System.Drawing.Size(133, 28)
        Me.lbl_Betrag.TabIndex = 1
        Me.lbl_Betrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Saldo
        '
        Me.lbl_Saldo.BackColor = System.Drawing.Color.White
        Me.lbl_Saldo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Saldo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Saldo.Location = New System.Drawing.Point(232, 97)
        Me.lbl_Saldo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Saldo.Name = "lbl_Saldo"
        Me.lbl_Saldo.Size = New System.Drawing.Size(133, 28)
        Me.lbl_Saldo.TabIndex = 1
        Me.lbl_Saldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Waehrung
        '
        Me.lbl_Waehrung.BackColor = System.Drawing.Color.White
        Me.lbl_Waehrung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Waehrung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Waehrung.Location = New System.Drawing.Point(373, 69)
        Me.lbl_Waehrung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Waehrung.Name = "lbl_Waehrung"
        Me.lbl_Waehrung.Size = New System.Drawing.Size(133, 28)
        Me.lbl_Waehrung.TabIndex = 1
        Me.lbl_Waehrung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vorgang
        '
        Me.lbl_Vorgang.BackColor = System.Drawing.Color.White
        Me.lbl_Vorgang.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vorgang.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vorgang.Location = New System.Drawing.Point(232, 126)
        Me.lbl_Vorgang.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Vorgang.Name = "lbl_Vorgang"
        Me.lbl_Vorgang.Size = New System.Drawing.Size(560, 28)
        Me.lbl_Vorgang.TabIndex = 1
        Me.lbl_Vorgang.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Verwendungszweck
        '
        Me.lbl_Verwendungszweck.BackColor = System.Drawing.Color.White
        Me.lbl_Verwendungszweck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Verwendungszweck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Verwendungszweck.Location = New System.Drawing.Point(232, 156)
        Me.lbl_Verwendungszweck.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Verwendungszweck.Name = "lbl_Verwendungszweck"
        Me.lbl_Verwendungszweck.Size = New System.Drawing.Size(560, 80)
        Me.lbl_Verwendungszweck.TabIndex = 1
        '
        'lbl_Sonstiges
        '
        Me.lbl_Sonstiges.BackColor = System.Drawing.Color.White
        Me.lbl_Sonstiges.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Sonstiges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Sonstiges.Location = New System.Drawing.Point(232, 321)
        Me.lbl_Sonstiges.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Sonstiges.Name = "lbl_Sonstiges"
        Me.lbl_Sonstiges.Size = New System.Drawing.Size(560, 28)
        Me.lbl_Sonstiges.TabIndex = 1
        Me.lbl_Sonstiges.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Beguenstigter
        '
        Me.lbl_Beguenstigter.BackColor = System.Drawing.Color.White
        Me.lbl_Beguenstigter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Beguenstigter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Beguenstigter.Location = New System.Drawing.Point(232, 236)
        Me.lbl_Beguenstigter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Beguenstigter.Name = "lbl_Beguenstigter"
        Me.lbl_Beguenstigter.Size = New System.Drawing.Size(560, 28)
        Me.lbl_Beguenstigter.TabIndex = 1
        Me.lbl_Beguenstigter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Konto
        '
        Me.lbl_Konto.BackColor = System.Drawing.Color.White
        Me.lbl_Konto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Konto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Konto.Location = New System.Drawing.Point(232, 265)
        Me.lbl_Konto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Konto.Name = "lbl_Konto"
        Me.lbl_Konto.Size = New System.Drawing.Size(133, 28)
        Me.lbl_Konto.TabIndex = 1
        Me.lbl_Konto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_BLZ
        '
        Me.lbl_BLZ.BackColor = System.Drawing.Color.White
        Me.lbl_BLZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_BLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BLZ.Location = New System.Drawing.Point(232, 293)
        Me.lbl_BLZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_BLZ.Name = "lbl_BLZ"
        Me.lbl_BLZ.Size = New System.Drawing.Size(133, 28)
        Me.lbl_BLZ.TabIndex = 1
        Me.lbl_BLZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Kategorie
        '
        Me.lbl_Kategorie.BackColor = System.Drawing.Color.White
        Me.lbl_Kategorie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Kategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kategorie.Location = New System.Drawing.Point(232, 350)
        Me.lbl_Kategorie.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Kategorie.Name = "lbl_Kategorie"
        Me.lbl_Kategorie.Size = New System.Drawing.Size(560, 28)
        Me.lbl_Kategorie.TabIndex = 1
        Me.lbl_Kategorie.Text = "<unsichtbar>"
        Me.lbl_Kategorie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_Kategorie.Visible = False
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Location = New System.Drawing.Point(692, 395)
        Me.but_ok.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(100, 28)
        Me.but_ok.TabIndex = 2
        Me.but_ok.Text = "OK"
        Me.but_ok.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 270)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Konto Nr."
        '
        'but_BLZ_Klartext
        '
        Me.but_BLZ_Klartext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_BLZ_Klartext.Location = New System.Drawing.Point(370, 293)
        Me.but_BLZ_Klartext.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_BLZ_Klartext.Name = "but_BLZ_Klartext"
        Me.but_BLZ_Klartext.Size = New System.Drawing.Size(31, 28)
        Me.but_BLZ_Klartext.TabIndex = 3
        Me.but_BLZ_Klartext.Text = "?"
        Me.but_BLZ_Klartext.UseVisualStyleBackColor = True
        '
        'LabelBLZKlartext
        '
        Me.LabelBLZKlartext.BackColor = System.Drawing.SystemColors.Control
        Me.LabelBLZKlartext.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBLZKlartext.Location = New System.Drawing.Point(409, 293)
        Me.LabelBLZKlartext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelBLZKlartext.Name = "LabelBLZKlartext"
        Me.LabelBLZKlartext.Size = New System.Drawing.Size(383, 28)
        Me.LabelBLZKlartext.TabIndex = 4
        Me.LabelBLZKlartext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_Giro_Umsatz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(813, 438)
        Me.Controls.Add(Me.LabelBLZKlartext)
        Me.Controls.Add(Me.but_BLZ_Klartext)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_Kategorie)
        Me.Controls.Add(Me.lbl_BLZ)
        Me.Controls.Add(Me.lbl_Konto)
        Me.Controls.Add(Me.lbl_Beguenstigter)
        Me.Controls.Add(Me.lbl_Sonstiges)
        Me.Controls.Add(Me.lbl_Verwendungszweck)
        Me.Controls.Add(Me.lbl_Vorgang)
        Me.Controls.Add(Me.lbl_Waehrung)
        Me.Controls.Add(Me.lbl_Saldo)
        Me.Controls.Add(Me.lbl_Betrag)
        Me.Controls.Add(Me.lbl_Valuta)
        Me.Controls.Add(Me.lbl_Buchungsdatum)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Giro_Umsatz"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Konto-Umsatz"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Buchungsdatum As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_Valuta As System.Windows.Forms.Label
    Friend WithEvents lbl_Betrag As System.Windows.Forms.Label
    Friend WithEvents lbl_Saldo As System.Windows.Forms.Label
    Friend WithEvents lbl_Waehrung As System.Windows.Forms.Label
    Friend WithEvents lbl_Vorgang As System.Windows.Forms.Label
    Friend WithEvents lbl_Verwendungszweck As System.Windows.Forms.Label
    Friend WithEvents lbl_Sonstiges As System.Windows.Forms.Label
    Friend WithEvents lbl_Beguenstigter As System.Windows.Forms.Label
    Friend WithEvents lbl_Konto As System.Windows.Forms.Label
    Friend WithEvents lbl_BLZ As System.Windows.Forms.Label
    Friend WithEvents lbl_Kategorie As System.Windows.Forms.Label
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_BLZ_Klartext As System.Windows.Forms.Button
    Friend WithEvents LabelBLZKlartext As System.Windows.Forms.Label
End Class
