<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.But_PfadDatenbank = New System.Windows.Forms.Button()
        Me.lbl_PfadDatenbank = New System.Windows.Forms.Label()
        Me.but_PfadLoeschen = New System.Windows.Forms.Button()
        Me.but_schliessen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.but_imExplorerOeffnen = New System.Windows.Forms.Button()
        Me.but_AnwPfadOeffnen = New System.Windows.Forms.Button()
        Me.lbl_AnwPfad = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'But_PfadDatenbank
        '
        Me.But_PfadDatenbank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_PfadDatenbank.Location = New System.Drawing.Point(11, 108)
        Me.But_PfadDatenbank.Name = "But_PfadDatenbank"
        Me.But_PfadDatenbank.Size = New System.Drawing.Size(206, 23)
        Me.But_PfadDatenbank.TabIndex = 1
        Me.But_PfadDatenbank.Text = "Pfad zu Datenbanken verändern"
        Me.But_PfadDatenbank.UseVisualStyleBackColor = True
        '
        'lbl_PfadDatenbank
        '
        Me.lbl_PfadDatenbank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_PfadDatenbank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PfadDatenbank.Location = New System.Drawing.Point(11, 82)
        Me.lbl_PfadDatenbank.Name = "lbl_PfadDatenbank"
        Me.lbl_PfadDatenbank.Size = New System.Drawing.Size(501, 23)
        Me.lbl_PfadDatenbank.TabIndex = 1
        Me.lbl_PfadDatenbank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_PfadLoeschen
        '
        Me.but_PfadLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PfadLoeschen.Location = New System.Drawing.Point(223, 108)
        Me.but_PfadLoeschen.Name = "but_PfadLoeschen"
        Me.but_PfadLoeschen.Size = New System.Drawing.Size(225, 23)
        Me.but_PfadLoeschen.TabIndex = 2
        Me.but_PfadLoeschen.Text = "Standardpfad für lokale Installation setzen"
        Me.but_PfadLoeschen.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(489, 149)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(86, 23)
        Me.but_schliessen.TabIndex = 0
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Pfad zur Datenbank"
        '
        'but_imExplorerOeffnen
        '
        Me.but_imExplorerOeffnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_imExplorerOeffnen.Location = New System.Drawing.Point(522, 82)
        Me.but_imExplorerOeffnen.Name = "but_imExplorerOeffnen"
        Me.but_imExplorerOeffnen.Size = New System.Drawing.Size(53, 23)
        Me.but_imExplorerOeffnen.TabIndex = 5
        Me.but_imExplorerOeffnen.TabStop = False
        Me.but_imExplorerOeffnen.Text = "öffnen"
        Me.but_imExplorerOeffnen.UseVisualStyleBackColor = True
        '
        'but_AnwPfadOeffnen
        '
        Me.but_AnwPfadOeffnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_AnwPfadOeffnen.Location = New System.Drawing.Point(522, 25)
        Me.but_AnwPfadOeffnen.Name = "but_AnwPfadOeffnen"
        Me.but_AnwPfadOeffnen.Size = New System.Drawing.Size(53, 23)
        Me.but_AnwPfadOeffnen.TabIndex = 6
        Me.but_AnwPfadOeffnen.TabStop = False
        Me.but_AnwPfadOeffnen.Text = "öffnen"
        Me.but_AnwPfadOeffnen.UseVisualStyleBackColor = True
        '
        'lbl_AnwPfad
        '
        Me.lbl_AnwPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_AnwPfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnwPfad.Location = New System.Drawing.Point(15, 25)
        Me.lbl_AnwPfad.Name = "lbl_AnwPfad"
        Me.lbl_AnwPfad.Size = New System.Drawing.Size(501, 23)
        Me.lbl_AnwPfad.TabIndex = 7
        Me.lbl_AnwPfad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "lokaler Anwendungspfad"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 184)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_AnwPfad)
        Me.Controls.Add(Me.but_AnwPfadOeffnen)
        Me.Controls.Add(Me.but_imExplorerOeffnen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.but_PfadLoeschen)
        Me.Controls.Add(Me.lbl_PfadDatenbank)
        Me.Controls.Add(Me.But_PfadDatenbank)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 285)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 200)
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vermögensbilanz 2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents But_PfadDatenbank As System.Windows.Forms.Button
    Friend WithEvents lbl_PfadDatenbank As System.Windows.Forms.Label
    Friend WithEvents but_PfadLoeschen As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_imExplorerOeffnen As System.Windows.Forms.Button
    Friend WithEvents but_AnwPfadOeffnen As System.Windows.Forms.Button
    Friend WithEvents lbl_AnwPfad As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
