<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Webbrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.But_Schliessen = New System.Windows.Forms.Button
        Me.but_Einstellungen = New System.Windows.Forms.Button
        Me.but_Druckvorschau = New System.Windows.Forms.Button
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.But_Schliessen)
        Me.Panel1.Controls.Add(Me.but_Einstellungen)
        Me.Panel1.Controls.Add(Me.but_Druckvorschau)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 468)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1012, 44)
        Me.Panel1.TabIndex = 0
        '
        'But_Schliessen
        '
        Me.But_Schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Schliessen.Location = New System.Drawing.Point(905, 9)
        Me.But_Schliessen.Name = "But_Schliessen"
        Me.But_Schliessen.Size = New System.Drawing.Size(95, 23)
        Me.But_Schliessen.TabIndex = 0
        Me.But_Schliessen.Text = "Schließen"
        Me.But_Schliessen.UseVisualStyleBackColor = True
        '
        'but_Einstellungen
        '
        Me.but_Einstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Einstellungen.Location = New System.Drawing.Point(703, 9)
        Me.but_Einstellungen.Name = "but_Einstellungen"
        Me.but_Einstellungen.Size = New System.Drawing.Size(95, 23)
        Me.but_Einstellungen.TabIndex = 0
        Me.but_Einstellungen.Text = "Seite einrichten"
        Me.but_Einstellungen.UseVisualStyleBackColor = True
        '
        'but_Druckvorschau
        '
        Me.but_Druckvorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Druckvorschau.Location = New System.Drawing.Point(804, 9)
        Me.but_Druckvorschau.Name = "but_Druckvorschau"
        Me.but_Druckvorschau.Size = New System.Drawing.Size(95, 23)
        Me.but_Druckvorschau.TabIndex = 0
        Me.but_Druckvorschau.Text = "Druckvorschau"
        Me.but_Druckvorschau.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1012, 468)
        Me.WebBrowser1.TabIndex = 1
        '
        'Form_Webbrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 512)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "Form_Webbrowser"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents but_Druckvorschau As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents But_Schliessen As System.Windows.Forms.Button
    Friend WithEvents but_Einstellungen As System.Windows.Forms.Button
End Class
