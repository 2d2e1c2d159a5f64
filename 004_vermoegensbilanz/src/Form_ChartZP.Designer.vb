<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ChartZP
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
        Me.SplitC = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_Rendite = New System.Windows.Forms.Label
        Me.But_steuerdetails = New System.Windows.Forms.Button
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Chk_ZastAbzug = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rad_ZP = New System.Windows.Forms.RadioButton
        Me.rad_ChZP = New System.Windows.Forms.RadioButton
        Me.rad_Chart = New System.Windows.Forms.RadioButton
        Me.SplitC.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitC
        '
        Me.SplitC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 0)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitC.Panel1MinSize = 5
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitC.Panel2MinSize = 5
        Me.SplitC.Size = New System.Drawing.Size(792, 492)
        Me.SplitC.SplitterDistance = 315
        Me.SplitC.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lbl_Rendite)
        Me.Panel1.Controls.Add(Me.But_steuerdetails)
        Me.Panel1.Controls.Add(Me.NumericUpDown2)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.Chk_ZastAbzug)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.rad_ZP)
        Me.Panel1.Controls.Add(Me.rad_ChZP)
        Me.Panel1.Controls.Add(Me.rad_Chart)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 492)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 34)
        Me.Panel1.TabIndex = 2
        '
        'lbl_Rendite
        '
        Me.lbl_Rendite.Location = New System.Drawing.Point(175, 9)
        Me.lbl_Rendite.Name = "lbl_Rendite"
        Me.lbl_Rendite.Size = New System.Drawing.Size(103, 18)
        Me.lbl_Rendite.TabIndex = 18
        Me.lbl_Rendite.Text = "Rendite"
        Me.lbl_Rendite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'But_steuerdetails
        '
        Me.But_steuerdetails.Location = New System.Drawing.Point(122, 8)
        Me.But_steuerdetails.Name = "But_steuerdetails"
        Me.But_steuerdetails.Size = New System.Drawing.Size(47, 21)
        Me.But_steuerdetails.TabIndex = 16
        Me.But_steuerdetails.Text = "Steuer"
        Me.But_steuerdetails.UseVisualStyleBackColor = True
        Me.But_steuerdetails.Visible = False
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDown2.DecimalPlaces = 1
        Me.NumericUpDown2.Location = New System.Drawing.Point(378, 11)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(48, 16)
        Me.NumericUpDown2.TabIndex = 14
        Me.NumericUpDown2.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(284, 10)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox2.TabIndex = 12
        Me.CheckBox2.Text = "Quellensteuer"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'Chk_ZastAbzug
        '
        Me.Chk_ZastAbzug.AutoSize = True
        Me.Chk_ZastAbzug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chk_ZastAbzug.Location = New System.Drawing.Point(3, 10)
        Me.Chk_ZastAbzug.Name = "Chk_ZastAbzug"
        Me.Chk_ZastAbzug.Size = New System.Drawing.Size(117, 17)
        Me.Chk_ZastAbzug.TabIndex = 11
        Me.Chk_ZastAbzug.Text = "mit dt. Steuerabzug"
        Me.Chk_ZastAbzug.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(792, 2)
        Me.Label1.TabIndex = 10
        '
        'rad_ZP
        '
        Me.rad_ZP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_ZP.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_ZP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_ZP.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.rad_ZP.Location = New System.Drawing.Point(538, 6)
        Me.rad_ZP.Name = "rad_ZP"
        Me.rad_ZP.Size = New System.Drawing.Size(104, 24)
        Me.rad_ZP.TabIndex = 1
        Me.rad_ZP.Text = "Zahlungsplan"
        Me.rad_ZP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_ZP.UseVisualStyleBackColor = False
        '
        'rad_ChZP
        '
        Me.rad_ChZP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_ChZP.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_ChZP.Checked = True
        Me.rad_ChZP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_ChZP.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.rad_ChZP.Location = New System.Drawing.Point(646, 6)
        Me.rad_ChZP.Name = "rad_ChZP"
        Me.rad_ChZP.Size = New System.Drawing.Size(141, 24)
        Me.rad_ChZP.TabIndex = 2
        Me.rad_ChZP.TabStop = True
        Me.rad_ChZP.Text = "Diagramm + Zahlungsplan"
        Me.rad_ChZP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_ChZP.UseVisualStyleBackColor = False
        '
        'rad_Chart
        '
        Me.rad_Chart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_Chart.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Chart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Chart.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.rad_Chart.Location = New System.Drawing.Point(430, 6)
        Me.rad_Chart.Name = "rad_Chart"
        Me.rad_Chart.Size = New System.Drawing.Size(104, 24)
        Me.rad_Chart.TabIndex = 0
        Me.rad_Chart.Text = "Diagramm"
        Me.rad_Chart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Chart.UseVisualStyleBackColor = False
        '
        'Form_ChartZP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 526)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form_ChartZP"
        Me.Text = "Form_ChartZP"
        Me.SplitC.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rad_ChZP As System.Windows.Forms.RadioButton
    Friend WithEvents rad_ZP As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Chart As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Chk_ZastAbzug As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents But_steuerdetails As System.Windows.Forms.Button
    Friend WithEvents lbl_Rendite As System.Windows.Forms.Label

End Class
