<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_PersonenWahl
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
        Me.but_erfassen = New System.Windows.Forms.Button
        Me.LiV_Liste = New System.Windows.Forms.ListView
        Me.colPerson = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colVorname = New System.Windows.Forms.ColumnHeader
        Me.Label18 = New System.Windows.Forms.Label
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PanelUEBS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_erfassen
        '
        Me.but_erfassen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_erfassen.Location = New System.Drawing.Point(12, 209)
        Me.but_erfassen.Name = "but_erfassen"
        Me.but_erfassen.Size = New System.Drawing.Size(447, 42)
        Me.but_erfassen.TabIndex = 5
        Me.but_erfassen.Text = "erfassen / ändern / löschen"
        Me.but_erfassen.UseVisualStyleBackColor = True
        '
        'LiV_Liste
        '
        Me.LiV_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPerson, Me.colName, Me.colVorname})
        Me.LiV_Liste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Liste.FullRowSelect = True
        Me.LiV_Liste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Liste.HideSelection = False
        Me.LiV_Liste.Location = New System.Drawing.Point(12, 15)
        Me.LiV_Liste.MultiSelect = False
        Me.LiV_Liste.Name = "LiV_Liste"
        Me.LiV_Liste.Size = New System.Drawing.Size(447, 188)
        Me.LiV_Liste.TabIndex = 4
        Me.LiV_Liste.UseCompatibleStateImageBehavior = False
        Me.LiV_Liste.View = System.Windows.Forms.View.Details
        '
        'colPerson
        '
        Me.colPerson.Text = ""
        Me.colPerson.Width = 120
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 150
        '
        'colVorname
        '
        Me.colVorname.Text = "Vorname"
        Me.colVorname.Width = 150
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(9, 261)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(345, 29)
        Me.Label18.TabIndex = 51
        Me.Label18.Text = "Erfassen Sie die Daten für Ihren Partner und Ihre Kinder nur dann, wenn deren Ver" & _
            "mögenswerte und Verträge auch erfasst werden sollen."
        '
        'but_schliessen
        '
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(384, 267)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(75, 23)
        Me.but_schliessen.TabIndex = 52
        Me.but_schliessen.Text = "schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(106, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 100)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "In den Übersichten des Programms bedeutet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VE 1:  1. Person" & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VE 2:  2. Person (Ehegatte/Partner)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VE 3:  1. u" & _
            "nd 2. Person (Gemeinschaftskonto, Besitz beider)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VE 4: 1. Kind" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VE 5: 2. Kind" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "u.s.w." & _
            ""
        Me.Label1.Visible = False
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(474, 40)
        Me.PanelUEBS.TabIndex = 54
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
        Me.LabelUEBS.Size = New System.Drawing.Size(392, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Persönliche Daten"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LiV_Liste)
        Me.Panel1.Controls.Add(Me.but_erfassen)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.but_schliessen)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel1, "persdaten.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, True)
        Me.Panel1.Size = New System.Drawing.Size(474, 302)
        Me.Panel1.TabIndex = 55
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_PersonenWahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(474, 340)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_PersonenWahl"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Personenwahl"
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents but_erfassen As System.Windows.Forms.Button
    Friend WithEvents LiV_Liste As System.Windows.Forms.ListView
    Friend WithEvents colPerson As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colVorname As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
