<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ertrag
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_Bezeichnung = New System.Windows.Forms.Label
        Me.Lbl_ISIN = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.lbl_LoeschText = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtdDatum = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComiErtragsart = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelWaehrung2 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtpWKurs = New System.Windows.Forms.TextBox
        Me.LabelWaehrung1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtwWBrutto = New System.Windows.Forms.TextBox
        Me.lblwWEBrutto = New System.Windows.Forms.Label
        Me.GroupControlWHRG = New DevExpress.XtraEditors.GroupControl
        Me.lblwBrutto = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtweBrutto = New System.Windows.Forms.TextBox
        Me.txtwNetto = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtpQuellensteuer = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GroupControlWHRG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlWHRG.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lbl_Bezeichnung)
        Me.Panel2.Controls.Add(Me.Lbl_ISIN)
        Me.Panel2.Location = New System.Drawing.Point(-1, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(484, 29)
        Me.Panel2.TabIndex = 24
        '
        'lbl_Bezeichnung
        '
        Me.lbl_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bezeichnung.Location = New System.Drawing.Point(5, 7)
        Me.lbl_Bezeichnung.Name = "lbl_Bezeichnung"
        Me.lbl_Bezeichnung.Size = New System.Drawing.Size(170, 15)
        Me.lbl_Bezeichnung.TabIndex = 11
        Me.lbl_Bezeichnung.Text = "WP-Bezeichnung"
        Me.lbl_Bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ISIN
        '
        Me.Lbl_ISIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ISIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ISIN.Location = New System.Drawing.Point(309, 7)
        Me.Lbl_ISIN.Name = "Lbl_ISIN"
        Me.Lbl_ISIN.Size = New System.Drawing.Size(159, 15)
        Me.Lbl_ISIN.TabIndex = 11
        Me.Lbl_ISIN.Text = "DE0000000000"
        Me.Lbl_ISIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.but_Abbrechen)
        Me.Panel1.Controls.Add(Me.but_OK)
        Me.Panel1.Controls.Add(Me.lbl_LoeschText)
        Me.Panel1.Location = New System.Drawing.Point(-1, 285)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 35)
        Me.Panel1.TabIndex = 6
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Abbrechen.Location = New System.Drawing.Point(399, 5)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 1
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_OK.Location = New System.Drawing.Point(318, 5)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 0
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'lbl_LoeschText
        '
        Me.lbl_LoeschText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschText.AutoSize = True
        Me.lbl_LoeschText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschText.Location = New System.Drawing.Point(205, 9)
        Me.lbl_LoeschText.Name = "lbl_LoeschText"
        Me.lbl_LoeschText.Size = New System.Drawing.Size(107, 15)
        Me.lbl_LoeschText.TabIndex = 21
        Me.lbl_LoeschText.Text = "wirklich löschen?"
        Me.lbl_LoeschText.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Datum"
        '
        'txtdDatum
        '
        Me.txtdDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdDatum.Location = New System.Drawing.Point(105, 47)
        Me.txtdDatum.Name = "txtdDatum"
        Me.txtdDatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdDatum.TabIndex = 0
        Me.txtdDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 15)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Betrag"
        '
        'ComiErtragsart
        '
        Me.ComiErtragsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiErtragsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiErtragsart.FormattingEnabled = True
        Me.ComiErtragsart.Location = New System.Drawing.Point(105, 74)
        Me.ComiErtragsart.Name = "ComiErtragsart"
        Me.ComiErtragsart.Size = New System.Drawing.Size(178, 23)
        Me.ComiErtragsart.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 15)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Art"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(200, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 15)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "€"
        '
        'LabelWaehrung2
        '
        Me.LabelWaehrung2.AutoSize = True
        Me.LabelWaehrung2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWaehrung2.Location = New System.Drawing.Point(199, 38)
        Me.LabelWaehrung2.Name = "LabelWaehrung2"
        Me.LabelWaehrung2.Size = New System.Drawing.Size(28, 15)
        Me.LabelWaehrung2.TabIndex = 55
        Me.LabelWaehrung2.Text = "XXX"
        Me.LabelWaehrung2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 56
        Me.Label19.Text = "Währungskurs"
        '
        'txtpWKurs
        '
        Me.txtpWKurs.Location = New System.Drawing.Point(96, 35)
        Me.txtpWKurs.Name = "txtpWKurs"
        Me.txtpWKurs.Size = New System.Drawing.Size(100, 20)
        Me.txtpWKurs.TabIndex = 1
        Me.txtpWKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelWaehrung1
        '
        Me.LabelWaehrung1.AutoSize = True
        Me.LabelWaehrung1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWaehrung1.Location = New System.Drawing.Point(199, 12)
        Me.LabelWaehrung1.Name = "LabelWaehrung1"
        Me.LabelWaehrung1.Size = New System.Drawing.Size(28, 15)
        Me.LabelWaehrung1.TabIndex = 59
        Me.LabelWaehrung1.Text = "XXX"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 15)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Bruttobetrag"
        '
        'txtwWBrutto
        '
        Me.txtwWBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWBrutto.Location = New System.Drawing.Point(96, 8)
        Me.txtwWBrutto.Name = "txtwWBrutto"
        Me.txtwWBrutto.Size = New System.Drawing.Size(100, 21)
        Me.txtwWBrutto.TabIndex = 0
        Me.txtwWBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwWEBrutto
        '
        Me.lblwWEBrutto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwWEBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwWEBrutto.Location = New System.Drawing.Point(96, 61)
        Me.lblwWEBrutto.Name = "lblwWEBrutto"
        Me.lblwWEBrutto.Size = New System.Drawing.Size(100, 20)
        Me.lblwWEBrutto.TabIndex = 63
        Me.lblwWEBrutto.Text = "0,00"
        Me.lblwWEBrutto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControlWHRG
        '
        Me.GroupControlWHRG.Controls.Add(Me.txtwWBrutto)
        Me.GroupControlWHRG.Controls.Add(Me.lblwWEBrutto)
        Me.GroupControlWHRG.Controls.Add(Me.Label16)
        Me.GroupControlWHRG.Controls.Add(Me.Label11)
        Me.GroupControlWHRG.Controls.Add(Me.txtpWKurs)
        Me.GroupControlWHRG.Controls.Add(Me.Label19)
        Me.GroupControlWHRG.Controls.Add(Me.LabelWaehrung1)
        Me.GroupControlWHRG.Controls.Add(Me.LabelWaehrung2)
        Me.GroupControlWHRG.Controls.Add(Me.Label5)
        Me.GroupControlWHRG.Location = New System.Drawing.Point(234, 103)
        Me.GroupControlWHRG.LookAndFeel.SkinName = "Money Twins"
        Me.GroupControlWHRG.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GroupControlWHRG.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlWHRG.Name = "GroupControlWHRG"
        Me.GroupControlWHRG.ShowCaption = False
        Me.GroupControlWHRG.Size = New System.Drawing.Size(240, 91)
        Me.GroupControlWHRG.TabIndex = 3
        Me.GroupControlWHRG.Text = "GroupControl1"
        '
        'lblwBrutto
        '
        Me.lblwBrutto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBrutto.Location = New System.Drawing.Point(105, 209)
        Me.lblwBrutto.Name = "lblwBrutto"
        Me.lblwBrutto.Size = New System.Drawing.Size(100, 20)
        Me.lblwBrutto.TabIndex = 67
        Me.lblwBrutto.Text = "0,00"
        Me.lblwBrutto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 15)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "Gesamt Brutto"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(207, 212)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 15)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "€"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(208, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 15)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "€"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 15)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Bruttobetrag"
        '
        'txtweBrutto
        '
        Me.txtweBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtweBrutto.Location = New System.Drawing.Point(105, 111)
        Me.txtweBrutto.Name = "txtweBrutto"
        Me.txtweBrutto.Size = New System.Drawing.Size(100, 21)
        Me.txtweBrutto.TabIndex = 2
        Me.txtweBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwNetto
        '
        Me.txtwNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwNetto.Location = New System.Drawing.Point(105, 243)
        Me.txtwNetto.Name = "txtwNetto"
        Me.txtwNetto.Size = New System.Drawing.Size(100, 21)
        Me.txtwNetto.TabIndex = 5
        Me.txtwNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(207, 246)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "€"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 246)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 15)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "Nettoertrag"
        '
        'txtpQuellensteuer
        '
        Me.txtpQuellensteuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpQuellensteuer.Location = New System.Drawing.Point(330, 209)
        Me.txtpQuellensteuer.Name = "txtpQuellensteuer"
        Me.txtpQuellensteuer.Size = New System.Drawing.Size(100, 21)
        Me.txtpQuellensteuer.TabIndex = 4
        Me.txtpQuellensteuer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(432, 212)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 15)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "%"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(240, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 30)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "berechnete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Quellensteuer"
        '
        'Form_Ertrag
        '
        Me.AcceptButton = Me.but_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CancelButton = Me.but_Abbrechen
        Me.ClientSize = New System.Drawing.Size(481, 320)
        Me.Controls.Add(Me.txtpQuellensteuer)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtwNetto)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtweBrutto)
        Me.Controls.Add(Me.lblwBrutto)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupControlWHRG)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComiErtragsart)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdDatum)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Ertrag"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Ertrag"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GroupControlWHRG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlWHRG.ResumeLayout(False)
        Me.GroupControlWHRG.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Lbl_ISIN As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdDatum As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComiErtragsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelWaehrung2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtpWKurs As System.Windows.Forms.TextBox
    Friend WithEvents LabelWaehrung1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtwWBrutto As System.Windows.Forms.TextBox
    Friend WithEvents lblwWEBrutto As System.Windows.Forms.Label
    Friend WithEvents GroupControlWHRG As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblwBrutto As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtweBrutto As System.Windows.Forms.TextBox
    Friend WithEvents txtwNetto As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtpQuellensteuer As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
