<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_HHDiagramm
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
        Me.chk_Betraege = New System.Windows.Forms.CheckBox()
        Me.chk_KatNeb = New System.Windows.Forms.CheckBox()
        Me.chk_3D = New System.Windows.Forms.CheckBox()
        Me.rad_Aus = New System.Windows.Forms.RadioButton()
        Me.rad_Ein = New System.Windows.Forms.RadioButton()
        Me.rad_EinAus = New System.Windows.Forms.RadioButton()
        Me.PanelF = New System.Windows.Forms.Panel()
        Me.Chart1 = New SoftwareFX.ChartFX.Lite.Chart()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.Lbl_Uebs2 = New System.Windows.Forms.Label()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.PanelF.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'chk_Betraege
        '
        Me.chk_Betraege.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Betraege.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Betraege.Checked = True
        Me.chk_Betraege.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Betraege.Location = New System.Drawing.Point(7, 271)
        Me.chk_Betraege.Name = "chk_Betraege"
        Me.chk_Betraege.Size = New System.Drawing.Size(98, 23)
        Me.chk_Betraege.TabIndex = 97
        Me.chk_Betraege.Text = "Beträge anzeigen"
        Me.chk_Betraege.UseVisualStyleBackColor = True
        '
        'chk_KatNeb
        '
        Me.chk_KatNeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KatNeb.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_KatNeb.Location = New System.Drawing.Point(7, 300)
        Me.chk_KatNeb.Name = "chk_KatNeb"
        Me.chk_KatNeb.Size = New System.Drawing.Size(98, 35)
        Me.chk_KatNeb.TabIndex = 96
        Me.chk_KatNeb.Text = "Kategorien nebeneinander"
        Me.chk_KatNeb.UseVisualStyleBackColor = True
        '
        'chk_3D
        '
        Me.chk_3D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_3D.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_3D.Location = New System.Drawing.Point(7, 242)
        Me.chk_3D.Name = "chk_3D"
        Me.chk_3D.Size = New System.Drawing.Size(98, 23)
        Me.chk_3D.TabIndex = 22
        Me.chk_3D.Text = " 3D "
        Me.chk_3D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_3D.UseVisualStyleBackColor = True
        '
        'rad_Aus
        '
        Me.rad_Aus.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Aus.Location = New System.Drawing.Point(5, 138)
        Me.rad_Aus.Name = "rad_Aus"
        Me.rad_Aus.Size = New System.Drawing.Size(100, 40)
        Me.rad_Aus.TabIndex = 103
        Me.rad_Aus.TabStop = True
        Me.rad_Aus.Text = "Ausgaben mit Kategorien"
        Me.rad_Aus.UseVisualStyleBackColor = True
        '
        'rad_Ein
        '
        Me.rad_Ein.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Ein.Location = New System.Drawing.Point(5, 92)
        Me.rad_Ein.Name = "rad_Ein"
        Me.rad_Ein.Size = New System.Drawing.Size(100, 40)
        Me.rad_Ein.TabIndex = 102
        Me.rad_Ein.TabStop = True
        Me.rad_Ein.Text = "Einnahmen mit Kategorien"
        Me.rad_Ein.UseVisualStyleBackColor = True
        '
        'rad_EinAus
        '
        Me.rad_EinAus.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_EinAus.Checked = True
        Me.rad_EinAus.Location = New System.Drawing.Point(5, 46)
        Me.rad_EinAus.Name = "rad_EinAus"
        Me.rad_EinAus.Size = New System.Drawing.Size(100, 40)
        Me.rad_EinAus.TabIndex = 101
        Me.rad_EinAus.TabStop = True
        Me.rad_EinAus.Text = "Einn/Ausg pro Monat"
        Me.rad_EinAus.UseVisualStyleBackColor = True
        '
        'PanelF
        '
        Me.PanelF.BackColor = System.Drawing.Color.Cornsilk
        Me.PanelF.Controls.Add(Me.Chart1)
        Me.PanelF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelF.Location = New System.Drawing.Point(0, 40)
        Me.PanelF.Name = "PanelF"
        Me.PanelF.Size = New System.Drawing.Size(724, 621)
        Me.PanelF.TabIndex = 86
        '
        'Chart1
        '
        Me.Chart1.AxisY.LabelsFormat.Decimals = 0
        Me.Chart1.BackColor = System.Drawing.Color.Cornsilk
        Me.Chart1.BorderObject = New SoftwareFX.ChartFX.Lite.DefaultBorder(CType(0, SoftwareFX.ChartFX.Lite.BorderType), System.Drawing.SystemColors.ControlDarkDark)
        Me.Chart1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(724, 621)
        Me.Chart1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel1.Controls.Add(Me.chk_KatNeb)
        Me.Panel1.Controls.Add(Me.chk_Betraege)
        Me.Panel1.Controls.Add(Me.rad_Aus)
        Me.Panel1.Controls.Add(Me.rad_EinAus)
        Me.Panel1.Controls.Add(Me.chk_3D)
        Me.Panel1.Controls.Add(Me.rad_Ein)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(724, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(110, 621)
        Me.Panel1.TabIndex = 29
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.Lbl_Uebs2)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(834, 40)
        Me.PanelUEBS.TabIndex = 87
        '
        'Lbl_Uebs2
        '
        Me.Lbl_Uebs2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Uebs2.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Uebs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs2.ForeColor = System.Drawing.Color.White
        Me.Lbl_Uebs2.Location = New System.Drawing.Point(326, 5)
        Me.Lbl_Uebs2.Name = "Lbl_Uebs2"
        Me.Lbl_Uebs2.Size = New System.Drawing.Size(496, 30)
        Me.Lbl_Uebs2.TabIndex = 2
        Me.Lbl_Uebs2.Text = " 2. Überschrift"
        Me.Lbl_Uebs2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(264, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Haushaltsbuch  -  Diagramme"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_HHDiagramm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.PanelF)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_HHDiagramm"
        Me.Text = "Vermögensbilanz"
        Me.PanelF.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chk_3D As System.Windows.Forms.CheckBox
    Friend WithEvents PanelF As System.Windows.Forms.Panel
    Friend WithEvents chk_KatNeb As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Betraege As System.Windows.Forms.CheckBox
    Friend WithEvents Chart1 As SoftwareFX.ChartFX.Lite.Chart
    Friend WithEvents rad_Ein As System.Windows.Forms.RadioButton
    Friend WithEvents rad_EinAus As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Aus As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Lbl_Uebs2 As System.Windows.Forms.Label
End Class
