<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_CSVDateiImport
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
        Me.but_Browser = New System.Windows.Forms.Button
        Me.Label1User = New System.Windows.Forms.Label
        Me.label1Url = New System.Windows.Forms.Label
        Me.Label2Pfad = New System.Windows.Forms.Label
        Me.Label2Datei = New System.Windows.Forms.Label
        Me.but_DateiWaehlen = New System.Windows.Forms.Button
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.but_Schliessen = New System.Windows.Forms.Button
        Me.but_DateiOeffnen = New System.Windows.Forms.Button
        Me.GroupControlImportEinstellung = New DevExpress.XtraEditors.GroupControl
        Me.Com_Einst = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControlImportEinstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlImportEinstellung.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_Browser
        '
        Me.but_Browser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Browser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Browser.Location = New System.Drawing.Point(266, 24)
        Me.but_Browser.Name = "but_Browser"
        Me.but_Browser.Size = New System.Drawing.Size(96, 36)
        Me.but_Browser.TabIndex = 0
        Me.but_Browser.Text = "Internetbrowser"
        Me.but_Browser.UseVisualStyleBackColor = True
        '
        'Label1User
        '
        Me.Label1User.Location = New System.Drawing.Point(13, 47)
        Me.Label1User.Name = "Label1User"
        Me.Label1User.Size = New System.Drawing.Size(214, 13)
        Me.Label1User.TabIndex = 2
        Me.Label1User.Text = "User, Passwort:"
        '
        'label1Url
        '
        Me.label1Url.Location = New System.Drawing.Point(13, 29)
        Me.label1Url.Name = "label1Url"
        Me.label1Url.Size = New System.Drawing.Size(214, 13)
        Me.label1Url.TabIndex = 3
        Me.label1Url.Text = "URL: "
        '
        'Label2Pfad
        '
        Me.Label2Pfad.Location = New System.Drawing.Point(13, 28)
        Me.Label2Pfad.Name = "Label2Pfad"
        Me.Label2Pfad.Size = New System.Drawing.Size(214, 13)
        Me.Label2Pfad.TabIndex = 5
        Me.Label2Pfad.Text = "Pfad:"
        '
        'Label2Datei
        '
        Me.Label2Datei.Location = New System.Drawing.Point(13, 46)
        Me.Label2Datei.Name = "Label2Datei"
        Me.Label2Datei.Size = New System.Drawing.Size(214, 13)
        Me.Label2Datei.TabIndex = 4
        Me.Label2Datei.Text = "Datei:"
        '
        'but_DateiWaehlen
        '
        Me.but_DateiWaehlen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_DateiWaehlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DateiWaehlen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_DateiWaehlen.Location = New System.Drawing.Point(266, 23)
        Me.but_DateiWaehlen.Name = "but_DateiWaehlen"
        Me.but_DateiWaehlen.Size = New System.Drawing.Size(96, 36)
        Me.but_DateiWaehlen.TabIndex = 0
        Me.but_DateiWaehlen.Text = "Importieren"
        Me.but_DateiWaehlen.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.but_Browser)
        Me.GroupControl1.Controls.Add(Me.Label1User)
        Me.GroupControl1.Controls.Add(Me.label1Url)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(5, 71)
        Me.GroupControl1.LookAndFeel.SkinName = "The Asphalt World"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(371, 67)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "CSV-Datei downloaden aus dem Internet"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.but_DateiWaehlen)
        Me.GroupControl2.Controls.Add(Me.Label2Pfad)
        Me.GroupControl2.Controls.Add(Me.Label2Datei)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(5, 151)
        Me.GroupControl2.LookAndFeel.SkinName = "The Asphalt World"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(371, 66)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Daten aus Datei importieren"
        '
        'but_Schliessen
        '
        Me.but_Schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Schliessen.Location = New System.Drawing.Point(301, 231)
        Me.but_Schliessen.Name = "but_Schliessen"
        Me.but_Schliessen.Size = New System.Drawing.Size(75, 23)
        Me.but_Schliessen.TabIndex = 2
        Me.but_Schliessen.Text = "Schließen"
        Me.but_Schliessen.UseVisualStyleBackColor = True
        '
        'but_DateiOeffnen
        '
        Me.but_DateiOeffnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_DateiOeffnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DateiOeffnen.Location = New System.Drawing.Point(5, 232)
        Me.but_DateiOeffnen.Name = "but_DateiOeffnen"
        Me.but_DateiOeffnen.Size = New System.Drawing.Size(96, 22)
        Me.but_DateiOeffnen.TabIndex = 0
        Me.but_DateiOeffnen.Text = "Datei öffnen"
        Me.but_DateiOeffnen.UseVisualStyleBackColor = True
        '
        'GroupControlImportEinstellung
        '
        Me.GroupControlImportEinstellung.Controls.Add(Me.Com_Einst)
        Me.GroupControlImportEinstellung.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControlImportEinstellung.Location = New System.Drawing.Point(5, 5)
        Me.GroupControlImportEinstellung.LookAndFeel.SkinName = "The Asphalt World"
        Me.GroupControlImportEinstellung.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlImportEinstellung.Name = "GroupControlImportEinstellung"
        Me.GroupControlImportEinstellung.Size = New System.Drawing.Size(371, 53)
        Me.GroupControlImportEinstellung.TabIndex = 4
        Me.GroupControlImportEinstellung.Text = "Import-Einstellung"
        '
        'Com_Einst
        '
        Me.Com_Einst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Einst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Einst.FormattingEnabled = True
        Me.Com_Einst.Location = New System.Drawing.Point(16, 24)
        Me.Com_Einst.Name = "Com_Einst"
        Me.Com_Einst.Size = New System.Drawing.Size(211, 23)
        Me.Com_Einst.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 138)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(371, 13)
        Me.Panel1.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(371, 13)
        Me.Panel2.TabIndex = 6
        '
        'Form_CSVDateiImport
        '
        Me.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 260)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.but_DateiOeffnen)
        Me.Controls.Add(Me.but_Schliessen)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupControlImportEinstellung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "The Asphalt World"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_CSVDateiImport"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CSV-Datei-Import"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControlImportEinstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlImportEinstellung.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents but_Browser As System.Windows.Forms.Button
    Friend WithEvents Label1User As System.Windows.Forms.Label
    Friend WithEvents label1Url As System.Windows.Forms.Label
    Friend WithEvents Label2Pfad As System.Windows.Forms.Label
    Friend WithEvents Label2Datei As System.Windows.Forms.Label
    Friend WithEvents but_DateiWaehlen As System.Windows.Forms.Button
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents but_Schliessen As System.Windows.Forms.Button
    Friend WithEvents but_DateiOeffnen As System.Windows.Forms.Button
    Friend WithEvents GroupControlImportEinstellung As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Com_Einst As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
