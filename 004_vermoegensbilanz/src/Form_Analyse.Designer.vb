<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Analyse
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
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_AYReportDesign04 = New System.Windows.Forms.Button
        Me.but_AYReportDesign03 = New System.Windows.Forms.Button
        Me.but_AYReportDesign02 = New System.Windows.Forms.Button
        Me.but_AYReportDesign01 = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.but_AnalyseVoll = New System.Windows.Forms.Button
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(829, 40)
        Me.PanelUEBS.TabIndex = 29
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.White
        Me.Lbl_Name.Location = New System.Drawing.Point(233, 15)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(12, 13)
        Me.Lbl_Name.TabIndex = 4
        Me.Lbl_Name.Text = "x"
        Me.Lbl_Name.Visible = False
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
        Me.LabelUEBS.Size = New System.Drawing.Size(217, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = "Analyse"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_AYReportDesign04)
        Me.Panel_unten.Controls.Add(Me.but_AYReportDesign03)
        Me.Panel_unten.Controls.Add(Me.but_AYReportDesign02)
        Me.Panel_unten.Controls.Add(Me.but_AYReportDesign01)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 622)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(829, 40)
        Me.Panel_unten.TabIndex = 33
        '
        'but_AYReportDesign04
        '
        Me.but_AYReportDesign04.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_AYReportDesign04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AYReportDesign04.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AYReportDesign04.Location = New System.Drawing.Point(718, 8)
        Me.but_AYReportDesign04.Name = "but_AYReportDesign04"
        Me.but_AYReportDesign04.Size = New System.Drawing.Size(99, 25)
        Me.but_AYReportDesign04.TabIndex = 218
        Me.but_AYReportDesign04.Text = "Reportdesign04"
        Me.but_AYReportDesign04.UseVisualStyleBackColor = True
        Me.but_AYReportDesign04.Visible = False
        '
        'but_AYReportDesign03
        '
        Me.but_AYReportDesign03.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_AYReportDesign03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AYReportDesign03.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AYReportDesign03.Location = New System.Drawing.Point(613, 8)
        Me.but_AYReportDesign03.Name = "but_AYReportDesign03"
        Me.but_AYReportDesign03.Size = New System.Drawing.Size(99, 25)
        Me.but_AYReportDesign03.TabIndex = 218
        Me.but_AYReportDesign03.Text = "Reportdesign03"
        Me.but_AYReportDesign03.UseVisualStyleBackColor = True
        Me.but_AYReportDesign03.Visible = False
        '
        'but_AYReportDesign02
        '
        Me.but_AYReportDesign02.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_AYReportDesign02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AYReportDesign02.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AYReportDesign02.Location = New System.Drawing.Point(508, 8)
        Me.but_AYReportDesign02.Name = "but_AYReportDesign02"
        Me.but_AYReportDesign02.Size = New System.Drawing.Size(99, 25)
        Me.but_AYReportDesign02.TabIndex = 218
        Me.but_AYReportDesign02.Text = "Reportdesign02"
        Me.but_AYReportDesign02.UseVisualStyleBackColor = True
        Me.but_AYReportDesign02.Visible = False
        '
        'but_AYReportDesign01
        '
        Me.but_AYReportDesign01.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_AYReportDesign01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AYReportDesign01.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AYReportDesign01.Location = New System.Drawing.Point(403, 8)
        Me.but_AYReportDesign01.Name = "but_AYReportDesign01"
        Me.but_AYReportDesign01.Size = New System.Drawing.Size(99, 25)
        Me.but_AYReportDesign01.TabIndex = 218
        Me.but_AYReportDesign01.Text = "Reportdesign01"
        Me.but_AYReportDesign01.UseVisualStyleBackColor = True
        Me.but_AYReportDesign01.Visible = False
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(9, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(25, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.but_AnalyseVoll)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(829, 582)
        Me.Panel1.TabIndex = 34
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Location = New System.Drawing.Point(16, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(402, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Fenster 'Ziele,Risikobereitschaft, Analyse, Strategie' zur Finanzanalyse mitöffne" & _
            "n"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(286, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(501, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(286, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(286, 72)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(501, 20)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 4
        Me.ProgressBar1.Visible = False
        '
        'but_AnalyseVoll
        '
        Me.but_AnalyseVoll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AnalyseVoll.Location = New System.Drawing.Point(16, 56)
        Me.but_AnalyseVoll.Name = "but_AnalyseVoll"
        Me.but_AnalyseVoll.Size = New System.Drawing.Size(239, 52)
        Me.but_AnalyseVoll.TabIndex = 2
        Me.but_AnalyseVoll.Text = "Finanzanalyse"
        Me.but_AnalyseVoll.UseVisualStyleBackColor = True
        '
        'Form_Analyse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 662)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_Analyse"
        Me.Text = "Form_Analyse"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_AYReportDesign01 As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents but_AnalyseVoll As System.Windows.Forms.Button
    Friend WithEvents but_AYReportDesign04 As System.Windows.Forms.Button
    Friend WithEvents but_AYReportDesign03 As System.Windows.Forms.Button
    Friend WithEvents but_AYReportDesign02 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
