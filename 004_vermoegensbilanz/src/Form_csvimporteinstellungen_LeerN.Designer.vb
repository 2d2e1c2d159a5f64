<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_CSVImportEinstellungen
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
        Me.com_Einstellung = New System.Windows.Forms.ComboBox
        Me.but_BearbeitenAss = New System.Windows.Forms.Button
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.but_BearbeitenManuell = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_NeuManuell = New System.Windows.Forms.Button
        Me.but_neuAss = New System.Windows.Forms.Button
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'com_Einstellung
        '
        Me.com_Einstellung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.com_Einstellung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Einstellung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Einstellung.FormattingEnabled = True
        Me.com_Einstellung.Location = New System.Drawing.Point(88, 26)
        Me.com_Einstellung.Name = "com_Einstellung"
        Me.com_Einstellung.Size = New System.Drawing.Size(312, 23)
        Me.com_Einstellung.TabIndex = 1
        '
        'but_BearbeitenAss
        '
        Me.but_BearbeitenAss.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_BearbeitenAss.Enabled = False
        Me.but_BearbeitenAss.Location = New System.Drawing.Point(194, 55)
        Me.but_BearbeitenAss.Name = "but_BearbeitenAss"
        Me.but_BearbeitenAss.Size = New System.Drawing.Size(100, 37)
        Me.but_BearbeitenAss.TabIndex = 14
        Me.but_BearbeitenAss.Text = "BEARBEITEN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit Assistenten"
        Me.but_BearbeitenAss.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(324, 147)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(100, 23)
        Me.but_schliessen.TabIndex = 17
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'GroupControl4
        '
        Me.GroupControl4.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.GroupControl4.Controls.Add(Me.LabelControl2)
        Me.GroupControl4.Controls.Add(Me.com_Einstellung)
        Me.GroupControl4.Controls.Add(Me.but_BearbeitenManuell)
        Me.GroupControl4.Controls.Add(Me.but_BearbeitenAss)
        Me.GroupControl4.Controls.Add(Me.but_Loeschen)
        Me.GroupControl4.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(411, 101)
        Me.GroupControl4.TabIndex = 0
        Me.GroupControl4.Text = "Importeinstellungen"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(9, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(62, 15)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Einstellung"
        '
        'but_BearbeitenManuell
        '
        Me.but_BearbeitenManuell.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_BearbeitenManuell.Location = New System.Drawing.Point(88, 55)
        Me.but_BearbeitenManuell.Name = "but_BearbeitenManuell"
        Me.but_BearbeitenManuell.Size = New System.Drawing.Size(100, 37)
        Me.but_BearbeitenManuell.TabIndex = 14
        Me.but_BearbeitenManuell.Text = "BEARBEITEN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "manuell"
        Me.but_BearbeitenManuell.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_Loeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.DeleteHS
        Me.but_Loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Loeschen.Location = New System.Drawing.Point(300, 55)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(100, 37)
        Me.but_Loeschen.TabIndex = 14
        Me.but_Loeschen.Text = "löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_NeuManuell
        '
        Me.but_NeuManuell.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_NeuManuell.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuManuell.Image = Global.vermoegensbilanz.My.Resources.Resources.add
        Me.but_NeuManuell.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_NeuManuell.Location = New System.Drawing.Point(134, 133)
        Me.but_NeuManuell.Name = "but_NeuManuell"
        Me.but_NeuManuell.Size = New System.Drawing.Size(111, 37)
        Me.but_NeuManuell.TabIndex = 14
        Me.but_NeuManuell.Text = "NEU anlegen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "manuell"
        Me.but_NeuManuell.UseVisualStyleBackColor = True
        '
        'but_neuAss
        '
        Me.but_neuAss.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_neuAss.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_neuAss.Image = Global.vermoegensbilanz.My.Resources.Resources.add
        Me.but_neuAss.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_neuAss.Location = New System.Drawing.Point(12, 133)
        Me.but_neuAss.Name = "but_neuAss"
        Me.but_neuAss.Size = New System.Drawing.Size(116, 37)
        Me.but_neuAss.TabIndex = 14
        Me.but_neuAss.Text = "NEU anlegen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit Assistenten"
        Me.but_neuAss.UseVisualStyleBackColor = True
        '
        'Form_CSVImportEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(436, 176)
        Me.ControlBox = False
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.but_NeuManuell)
        Me.Controls.Add(Me.but_neuAss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_CSVImportEinstellungen"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import-Einstellungen"
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents com_Einstellung As System.Windows.Forms.ComboBox
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_neuAss As System.Windows.Forms.Button
    Friend WithEvents but_BearbeitenAss As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents but_NeuManuell As System.Windows.Forms.Button
    Friend WithEvents but_BearbeitenManuell As System.Windows.Forms.Button

End Class
