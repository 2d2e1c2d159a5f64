<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Versicherungsangebote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Versicherungsangebote))
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip_DGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuToolStripMenuItemDGV = New System.Windows.Forms.ToolStripMenuItem
        Me.but_Aendern = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_Anzeigen = New System.Windows.Forms.Button
        Me.but_Neu = New System.Windows.Forms.Button
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.ComgVersicherungsgesellschaft = New System.Windows.Forms.ComboBox
        Me.ComiVersicherungsart = New System.Windows.Forms.ComboBox
        Me.but_Wahl = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chk_Hauptabsicherungen = New System.Windows.Forms.CheckBox
        Me.chk_Zusatzabsicherung = New System.Windows.Forms.CheckBox
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.but_alleVersGes = New System.Windows.Forms.Button
        Me.but_alleVersArt = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_DGV.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip_DGV
        Me.DGV.Location = New System.Drawing.Point(12, 64)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(885, 414)
        Me.DGV.TabIndex = 0
        '
        'ContextMenuStrip_DGV
        '
        Me.ContextMenuStrip_DGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.LöschenToolStripMenuItem, Me.ToolStripSeparator2, Me.NeuToolStripMenuItemDGV})
        Me.ContextMenuStrip_DGV.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_DGV.Size = New System.Drawing.Size(174, 76)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ÄndernToolStripMenuItem1.Text = "Anzeigen / Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(170, 6)
        '
        'NeuToolStripMenuItemDGV
        '
        Me.NeuToolStripMenuItemDGV.AutoToolTip = True
        Me.NeuToolStripMenuItemDGV.Image = My.Resources.Resources.add
        Me.NeuToolStripMenuItemDGV.Name = "NeuToolStripMenuItemDGV"
        Me.NeuToolStripMenuItemDGV.Size = New System.Drawing.Size(173, 22)
        Me.NeuToolStripMenuItemDGV.Text = "Neu anlegen"
        Me.NeuToolStripMenuItemDGV.ToolTipText = "Nur über die Neuanlage eines Vermögens/Verbindlichkeit oder Einnahme/Ausgabe mögl" & _
            "ich!!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'but_Aendern
        '
        Me.but_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Location = New System.Drawing.Point(184, 484)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(80, 25)
        Me.but_Aendern.TabIndex = 33
        Me.but_Aendern.Text = "Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(270, 484)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(80, 25)
        Me.but_Loeschen.TabIndex = 32
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_Anzeigen
        '
        Me.but_Anzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Anzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Anzeigen.Location = New System.Drawing.Point(12, 484)
        Me.but_Anzeigen.Name = "but_Anzeigen"
        Me.but_Anzeigen.Size = New System.Drawing.Size(80, 25)
        Me.but_Anzeigen.TabIndex = 31
        Me.but_Anzeigen.Text = "Anzeigen"
        Me.but_Anzeigen.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Location = New System.Drawing.Point(98, 484)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(80, 25)
        Me.but_Neu.TabIndex = 34
        Me.but_Neu.Text = "Neu"
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(817, 484)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(80, 25)
        Me.but_schliessen.TabIndex = 35
        Me.but_schliessen.Text = "schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'ComgVersicherungsgesellschaft
        '
        Me.ComgVersicherungsgesellschaft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComgVersicherungsgesellschaft.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComgVersicherungsgesellschaft.FormattingEnabled = True
        Me.ComgVersicherungsgesellschaft.Location = New System.Drawing.Point(12, 26)
        Me.ComgVersicherungsgesellschaft.Name = "ComgVersicherungsgesellschaft"
        Me.ComgVersicherungsgesellschaft.Size = New System.Drawing.Size(184, 23)
        Me.ComgVersicherungsgesellschaft.TabIndex = 36
        '
        'ComiVersicherungsart
        '
        Me.ComiVersicherungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiVersicherungsart.DropDownWidth = 350
        Me.ComiVersicherungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiVersicherungsart.FormattingEnabled = True
        Me.ComiVersicherungsart.Location = New System.Drawing.Point(249, 26)
        Me.ComiVersicherungsart.Name = "ComiVersicherungsart"
        Me.ComiVersicherungsart.Size = New System.Drawing.Size(268, 23)
        Me.ComiVersicherungsart.TabIndex = 37
        '
        'but_Wahl
        '
        Me.but_Wahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Wahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Wahl.Location = New System.Drawing.Point(695, 484)
        Me.but_Wahl.Name = "but_Wahl"
        Me.but_Wahl.Size = New System.Drawing.Size(116, 25)
        Me.but_Wahl.TabIndex = 38
        Me.but_Wahl.Text = "Wählen"
        Me.but_Wahl.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(246, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Versicherungsart"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 15)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Versicherungsgesellschaft"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(440, 40)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Diese Form ist für alles möcgliche, also die Erfassung aller zentral, oder nach V" & _
            "ersicherungsgesellschaft selectiert oder nur zur Auswahl bei der Übernahme" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label3.Visible = False
        '
        'chk_Hauptabsicherungen
        '
        Me.chk_Hauptabsicherungen.AutoSize = True
        Me.chk_Hauptabsicherungen.Checked = True
        Me.chk_Hauptabsicherungen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Hauptabsicherungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Hauptabsicherungen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Hauptabsicherungen.Location = New System.Drawing.Point(593, 28)
        Me.chk_Hauptabsicherungen.Name = "chk_Hauptabsicherungen"
        Me.chk_Hauptabsicherungen.Size = New System.Drawing.Size(142, 19)
        Me.chk_Hauptabsicherungen.TabIndex = 41
        Me.chk_Hauptabsicherungen.Text = "Hauptabsicherungen"
        Me.chk_Hauptabsicherungen.UseVisualStyleBackColor = True
        Me.chk_Hauptabsicherungen.Visible = False
        '
        'chk_Zusatzabsicherung
        '
        Me.chk_Zusatzabsicherung.AutoSize = True
        Me.chk_Zusatzabsicherung.Checked = True
        Me.chk_Zusatzabsicherung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Zusatzabsicherung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Zusatzabsicherung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Zusatzabsicherung.Location = New System.Drawing.Point(752, 28)
        Me.chk_Zusatzabsicherung.Name = "chk_Zusatzabsicherung"
        Me.chk_Zusatzabsicherung.Size = New System.Drawing.Size(145, 19)
        Me.chk_Zusatzabsicherung.TabIndex = 42
        Me.chk_Zusatzabsicherung.Text = "Zusatzabsicherungen"
        Me.chk_Zusatzabsicherung.UseVisualStyleBackColor = True
        Me.chk_Zusatzabsicherung.Visible = False
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(909, 40)
        Me.PanelUEBS.TabIndex = 43
        Me.PanelUEBS.Visible = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(909, 40)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = "  Versicherungsangebote"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.but_alleVersGes)
        Me.Panel1.Controls.Add(Me.but_alleVersArt)
        Me.Panel1.Controls.Add(Me.but_schliessen)
        Me.Panel1.Controls.Add(Me.but_Anzeigen)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.chk_Zusatzabsicherung)
        Me.Panel1.Controls.Add(Me.but_Loeschen)
        Me.Panel1.Controls.Add(Me.chk_Hauptabsicherungen)
        Me.Panel1.Controls.Add(Me.but_Aendern)
        Me.Panel1.Controls.Add(Me.but_Neu)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.but_Wahl)
        Me.Panel1.Controls.Add(Me.ComiVersicherungsart)
        Me.Panel1.Controls.Add(Me.DGV)
        Me.Panel1.Controls.Add(Me.ComgVersicherungsgesellschaft)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(909, 522)
        Me.Panel1.TabIndex = 44
        '
        'but_alleVersGes
        '
        Me.but_alleVersGes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_alleVersGes.Location = New System.Drawing.Point(197, 25)
        Me.but_alleVersGes.Name = "but_alleVersGes"
        Me.but_alleVersGes.Size = New System.Drawing.Size(36, 25)
        Me.but_alleVersGes.TabIndex = 44
        Me.but_alleVersGes.Text = "alle"
        Me.but_alleVersGes.UseVisualStyleBackColor = True
        '
        'but_alleVersArt
        '
        Me.but_alleVersArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_alleVersArt.Location = New System.Drawing.Point(518, 25)
        Me.but_alleVersArt.Name = "but_alleVersArt"
        Me.but_alleVersArt.Size = New System.Drawing.Size(36, 25)
        Me.but_alleVersArt.TabIndex = 43
        Me.but_alleVersArt.Text = "alle"
        Me.but_alleVersArt.UseVisualStyleBackColor = True
        '
        'Form_Versicherungsangebote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 562)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_Versicherungsangebote"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Versicherungsangebote"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_DGV.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Anzeigen As System.Windows.Forms.Button
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents ComgVersicherungsgesellschaft As System.Windows.Forms.ComboBox
    Friend WithEvents ComiVersicherungsart As System.Windows.Forms.ComboBox
    Friend WithEvents but_Wahl As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk_Hauptabsicherungen As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Zusatzabsicherung As System.Windows.Forms.CheckBox
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip_DGV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItemDGV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_alleVersArt As System.Windows.Forms.Button
    Friend WithEvents but_alleVersGes As System.Windows.Forms.Button
End Class
