<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kursaktualisierung1
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.rad_DB = New System.Windows.Forms.RadioButton()
        Me.rad_Kunden = New System.Windows.Forms.RadioButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.but_Devisenkurse_manuell = New System.Windows.Forms.Button()
        Me.but_Devisenkurse = New System.Windows.Forms.Button()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.but_Kurse_manuell = New System.Windows.Forms.Button()
        Me.but_Kurse_Internet = New System.Windows.Forms.Button()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.but_schliessen1 = New System.Windows.Forms.Button()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rad_DB
        '
        Me.rad_DB.AutoSize = True
        Me.rad_DB.Location = New System.Drawing.Point(21, 62)
        Me.rad_DB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rad_DB.Name = "rad_DB"
        Me.rad_DB.Size = New System.Drawing.Size(184, 21)
        Me.rad_DB.TabIndex = 1
        Me.rad_DB.Text = "der gesamten Datenbank"
        Me.rad_DB.UseVisualStyleBackColor = True
        '
        'rad_Kunden
        '
        Me.rad_Kunden.AutoSize = True
        Me.rad_Kunden.Checked = True
        Me.rad_Kunden.Location = New System.Drawing.Point(21, 33)
        Me.rad_Kunden.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rad_Kunden.Name = "rad_Kunden"
        Me.rad_Kunden.Size = New System.Drawing.Size(101, 21)
        Me.rad_Kunden.TabIndex = 0
        Me.rad_Kunden.TabStop = True
        Me.rad_Kunden.Text = "des Kunden"
        Me.rad_Kunden.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.but_Devisenkurse_manuell)
        Me.GroupControl1.Controls.Add(Me.but_Devisenkurse)
        Me.GroupControl1.Location = New System.Drawing.Point(233, 12)
        Me.GroupControl1.LookAndFeel.SkinName = "The Asphalt World"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(210, 234)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Devisenkurse"
        '
        'but_Devisenkurse_manuell
        '
        Me.but_Devisenkurse_manuell.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Devisenkurse_manuell.Location = New System.Drawing.Point(15, 159)
        Me.but_Devisenkurse_manuell.Name = "but_Devisenkurse_manuell"
        Me.but_Devisenkurse_manuell.Size = New System.Drawing.Size(178, 62)
        Me.but_Devisenkurse_manuell.TabIndex = 1
        Me.but_Devisenkurse_manuell.Text = "manuell"
        Me.but_Devisenkurse_manuell.UseVisualStyleBackColor = True
        '
        'but_Devisenkurse
        '
        Me.but_Devisenkurse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Devisenkurse.Image = Global.vermoegensbilanz.My.Resources.Resources.Web
        Me.but_Devisenkurse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Devisenkurse.Location = New System.Drawing.Point(15, 90)
        Me.but_Devisenkurse.Name = "but_Devisenkurse"
        Me.but_Devisenkurse.Size = New System.Drawing.Size(178, 62)
        Me.but_Devisenkurse.TabIndex = 0
        Me.but_Devisenkurse.Text = "Internet"
        Me.but_Devisenkurse.UseVisualStyleBackColor = True
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.but_Kurse_manuell)
        Me.GroupControl2.Controls.Add(Me.but_Kurse_Internet)
        Me.GroupControl2.Controls.Add(Me.rad_Kunden)
        Me.GroupControl2.Controls.Add(Me.rad_DB)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl2.LookAndFeel.SkinName = "The Asphalt World"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(210, 234)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Wertpapierkurse"
        '
        'but_Kurse_manuell
        '
        Me.but_Kurse_manuell.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Kurse_manuell.Location = New System.Drawing.Point(21, 159)
        Me.but_Kurse_manuell.Name = "but_Kurse_manuell"
        Me.but_Kurse_manuell.Size = New System.Drawing.Size(163, 62)
        Me.but_Kurse_manuell.TabIndex = 3
        Me.but_Kurse_manuell.Text = "manuell"
        Me.but_Kurse_manuell.UseVisualStyleBackColor = True
        '
        'but_Kurse_Internet
        '
        Me.but_Kurse_Internet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.but_Kurse_Internet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Kurse_Internet.Image = Global.vermoegensbilanz.My.Resources.Resources.Web
        Me.but_Kurse_Internet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Kurse_Internet.Location = New System.Drawing.Point(21, 90)
        Me.but_Kurse_Internet.Name = "but_Kurse_Internet"
        Me.but_Kurse_Internet.Size = New System.Drawing.Size(163, 62)
        Me.but_Kurse_Internet.TabIndex = 2
        Me.but_Kurse_Internet.Text = "Internet"
        Me.but_Kurse_Internet.UseVisualStyleBackColor = True
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.but_schliessen1)
        Me.PanelControl1.Controls.Add(Me.GroupControl2)
        Me.PanelControl1.Controls.Add(Me.GroupControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.LookAndFeel.SkinName = "The Asphalt World"
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(454, 297)
        Me.PanelControl1.TabIndex = 0
        '
        'but_schliessen1
        '
        Me.but_schliessen1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen1.Location = New System.Drawing.Point(341, 254)
        Me.but_schliessen1.Name = "but_schliessen1"
        Me.but_schliessen1.Size = New System.Drawing.Size(101, 31)
        Me.but_schliessen1.TabIndex = 2
        Me.but_schliessen1.Text = "Schließen"
        Me.but_schliessen1.UseVisualStyleBackColor = True
        '
        'Form_Kursaktualisierung1
        '
        Me.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Appearance.BackColor2 = System.Drawing.Color.White
        Me.Appearance.BorderColor = System.Drawing.Color.Black
        Me.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseBorderColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 297)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.LookAndFeel.SkinName = "Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Kursaktualisierung1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Kurse aktualisieren"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rad_DB As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kunden As System.Windows.Forms.RadioButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents but_Devisenkurse_manuell As System.Windows.Forms.Button
    Friend WithEvents but_Devisenkurse As System.Windows.Forms.Button
    Friend WithEvents but_Kurse_manuell As System.Windows.Forms.Button
    Friend WithEvents but_Kurse_Internet As System.Windows.Forms.Button
    Friend WithEvents but_schliessen1 As System.Windows.Forms.Button
End Class
