<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Dokumente_alle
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
        Me.components = New System.ComponentModel.Container
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DokumentAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DokumentNeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DokumentAendernTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.VerknüpfungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComgKunde = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_NeuDocKunde = New System.Windows.Forms.Button
        Me.but_Admin = New System.Windows.Forms.Button
        Me.LiV = New System.Windows.Forms.ListView
        Me.dat_Datum = New System.Windows.Forms.ColumnHeader
        Me.txt_Bezeichnung = New System.Windows.Forms.ColumnHeader
        Me.txt_pfaddatei = New System.Windows.Forms.ColumnHeader
        Me.jn__Verknuepfung = New System.Windows.Forms.ColumnHeader
        Me.jn__anKunde = New System.Windows.Forms.ColumnHeader
        Me.ContextmenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DokumenteWiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextmenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DokumentAnzeigenToolStripMenuItem, Me.ToolStripSeparator1, Me.DokumentNeuAnlegenToolStripMenuItem, Me.DokumentAendernTSMI, Me.VerknüpfungLöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(212, 98)
        '
        'DokumentAnzeigenToolStripMenuItem
        '
        Me.DokumentAnzeigenToolStripMenuItem.Image = My.Resources.Resources.magnifier
        Me.DokumentAnzeigenToolStripMenuItem.Name = "DokumentAnzeigenToolStripMenuItem"
        Me.DokumentAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.DokumentAnzeigenToolStripMenuItem.Text = "Dokument anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(208, 6)
        '
        'DokumentNeuAnlegenToolStripMenuItem
        '
        Me.DokumentNeuAnlegenToolStripMenuItem.Image = My.Resources.Resources.add
        Me.DokumentNeuAnlegenToolStripMenuItem.Name = "DokumentNeuAnlegenToolStripMenuItem"
        Me.DokumentNeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.DokumentNeuAnlegenToolStripMenuItem.Text = "Verknüpfung neu anlegen"
        '
        'DokumentAendernTSMI
        '
        Me.DokumentAendernTSMI.Name = "DokumentAendernTSMI"
        Me.DokumentAendernTSMI.Size = New System.Drawing.Size(211, 22)
        Me.DokumentAendernTSMI.Text = "Verknüpfung ändern"
        '
        'VerknüpfungLöschenToolStripMenuItem
        '
        Me.VerknüpfungLöschenToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.VerknüpfungLöschenToolStripMenuItem.Name = "VerknüpfungLöschenToolStripMenuItem"
        Me.VerknüpfungLöschenToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.VerknüpfungLöschenToolStripMenuItem.Text = "Verknüpfung löschen"
        '
        'ComgKunde
        '
        Me.ComgKunde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComgKunde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComgKunde.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComgKunde.FormattingEnabled = True
        Me.ComgKunde.Location = New System.Drawing.Point(704, 10)
        Me.ComgKunde.MaxDropDownItems = 25
        Me.ComgKunde.Name = "ComgKunde"
        Me.ComgKunde.Size = New System.Drawing.Size(216, 23)
        Me.ComgKunde.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(644, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Mandant"
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Controls.Add(Me.ComgKunde)
        Me.PanelUEBS.Controls.Add(Me.Label1)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(932, 40)
        Me.PanelUEBS.TabIndex = 28
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(127, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Dokumente"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel1.Controls.Add(Me.but_Hilfe)
        Me.Panel1.Controls.Add(Me.but_NeuDocKunde)
        Me.Panel1.Controls.Add(Me.but_Admin)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 632)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(932, 40)
        Me.Panel1.TabIndex = 30
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.FlatAppearance.BorderSize = 0
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_NeuDocKunde
        '
        Me.but_NeuDocKunde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_NeuDocKunde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuDocKunde.Image = My.Resources.Resources.add
        Me.but_NeuDocKunde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_NeuDocKunde.Location = New System.Drawing.Point(41, 8)
        Me.but_NeuDocKunde.Name = "but_NeuDocKunde"
        Me.but_NeuDocKunde.Size = New System.Drawing.Size(235, 25)
        Me.but_NeuDocKunde.TabIndex = 32
        Me.but_NeuDocKunde.Text = "      Neues Dokument (verknüpft mit Mandant)"
        Me.but_NeuDocKunde.UseVisualStyleBackColor = True
        '
        'but_Admin
        '
        Me.but_Admin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Admin.Image = My.Resources.Resources.cog
        Me.but_Admin.Location = New System.Drawing.Point(874, 8)
        Me.but_Admin.Name = "but_Admin"
        Me.but_Admin.Size = New System.Drawing.Size(50, 25)
        Me.but_Admin.TabIndex = 31
        Me.but_Admin.UseVisualStyleBackColor = True
        '
        'LiV
        '
        Me.LiV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.dat_Datum, Me.txt_Bezeichnung, Me.txt_pfaddatei, Me.jn__Verknuepfung, Me.jn__anKunde})
        Me.LiV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LiV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV.FullRowSelect = True
        Me.LiV.GridLines = True
        Me.LiV.Location = New System.Drawing.Point(0, 40)
        Me.LiV.Name = "LiV"
        Me.LiV.ShowItemToolTips = True
        Me.LiV.Size = New System.Drawing.Size(932, 592)
        Me.LiV.TabIndex = 31
        Me.LiV.UseCompatibleStateImageBehavior = False
        Me.LiV.View = System.Windows.Forms.View.Details
        '
        'dat_Datum
        '
        Me.dat_Datum.Text = "Datum"
        Me.dat_Datum.Width = 110
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Text = "Bezeichnung"
        Me.txt_Bezeichnung.Width = 330
        '
        'txt_pfaddatei
        '
        Me.txt_pfaddatei.Text = "Datei"
        Me.txt_pfaddatei.Width = 270
        '
        'jn__Verknuepfung
        '
        Me.jn__Verknuepfung.Text = "Verknüpfung"
        Me.jn__Verknuepfung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.jn__Verknuepfung.Width = 80
        '
        'jn__anKunde
        '
        Me.jn__anKunde.Text = "Kundenverknüpfung"
        Me.jn__anKunde.Width = 0
        '
        'ContextmenuStrip2
        '
        Me.ContextmenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DokumenteWiederherstellenToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1})
        Me.ContextmenuStrip2.Name = "ContextmenuStrip2"
        Me.ContextmenuStrip2.Size = New System.Drawing.Size(250, 70)
        Me.ContextmenuStrip2.Text = "Admin"
        '
        'DokumenteWiederherstellenToolStripMenuItem
        '
        Me.DokumenteWiederherstellenToolStripMenuItem.Name = "DokumenteWiederherstellenToolStripMenuItem"
        Me.DokumenteWiederherstellenToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.DokumenteWiederherstellenToolStripMenuItem.Text = "Dokumente wiederherstellen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem2.Text = "Auf Fehler prüfen"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem1.Text = "Dokumentenverzeichnis aufrufen"
        '
        'Form_Dokumente_alle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 672)
        Me.Controls.Add(Me.LiV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_Dokumente_alle"
        Me.Text = "Form_Dokumente_alle"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ContextmenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComgKunde As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DokumentAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiV As System.Windows.Forms.ListView
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.ColumnHeader
    Friend WithEvents txt_pfaddatei As System.Windows.Forms.ColumnHeader
    Friend WithEvents dat_Datum As System.Windows.Forms.ColumnHeader
    Friend WithEvents jn__Verknuepfung As System.Windows.Forms.ColumnHeader
    Friend WithEvents but_Admin As System.Windows.Forms.Button
    Friend WithEvents DokumentNeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_NeuDocKunde As System.Windows.Forms.Button
    Friend WithEvents DokumentAendernTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents jn__anKunde As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerknüpfungLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextmenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DokumenteWiederherstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
End Class
