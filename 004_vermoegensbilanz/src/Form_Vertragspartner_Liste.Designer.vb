<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Vertragspartner_Liste
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents but_Suchen As System.Windows.Forms.Button
    Friend WithEvents but_Anzeigen As System.Windows.Forms.Button
    Friend WithEvents LiV_Liste As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Vertragspartner_Liste))
        Me.but_Suchen = New System.Windows.Forms.Button
        Me.but_Anzeigen = New System.Windows.Forms.Button
        Me.LiV_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip_LiV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AendernTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.AnzeigenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.LoeschenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_Neu = New System.Windows.Forms.Button
        Me.but_Aendern = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.chk_NurBanken = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.Chk_Versg = New System.Windows.Forms.CheckBox
        Me.ContextMenuStrip_LiV.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_Suchen
        '
        Me.but_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Suchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Suchen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Suchen.Location = New System.Drawing.Point(450, 325)
        Me.but_Suchen.Name = "but_Suchen"
        Me.but_Suchen.Size = New System.Drawing.Size(67, 27)
        Me.but_Suchen.TabIndex = 7
        Me.but_Suchen.Text = "Suchen"
        '
        'but_Anzeigen
        '
        Me.but_Anzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Anzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Anzeigen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Anzeigen.Location = New System.Drawing.Point(221, 323)
        Me.but_Anzeigen.Name = "but_Anzeigen"
        Me.but_Anzeigen.Size = New System.Drawing.Size(96, 28)
        Me.but_Anzeigen.TabIndex = 5
        Me.but_Anzeigen.Text = "Anzeigen"
        '
        'LiV_Liste
        '
        Me.LiV_Liste.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LiV_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LiV_Liste.ContextMenuStrip = Me.ContextMenuStrip_LiV
        Me.LiV_Liste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Liste.FullRowSelect = True
        Me.LiV_Liste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Liste.HideSelection = False
        Me.LiV_Liste.Location = New System.Drawing.Point(10, 9)
        Me.LiV_Liste.MultiSelect = False
        Me.LiV_Liste.Name = "LiV_Liste"
        Me.LiV_Liste.Size = New System.Drawing.Size(562, 305)
        Me.LiV_Liste.TabIndex = 0
        Me.LiV_Liste.UseCompatibleStateImageBehavior = False
        Me.LiV_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 100
        '
        'ContextMenuStrip_LiV
        '
        Me.ContextMenuStrip_LiV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AendernTSMI, Me.AnzeigenTSMI, Me.LoeschenTSMI, Me.ToolStripSeparator1, Me.NeuTSMI})
        Me.ContextMenuStrip_LiV.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_LiV.Size = New System.Drawing.Size(163, 106)
        '
        'AendernTSMI
        '
        Me.AendernTSMI.Image = CType(resources.GetObject("AendernTSMI.Image"), System.Drawing.Image)
        Me.AendernTSMI.Name = "AendernTSMI"
        Me.AendernTSMI.Size = New System.Drawing.Size(162, 24)
        Me.AendernTSMI.Text = "Ändern"
        '
        'AnzeigenTSMI
        '
        Me.AnzeigenTSMI.Image = My.Resources.Resources.magnifier
        Me.AnzeigenTSMI.Name = "AnzeigenTSMI"
        Me.AnzeigenTSMI.Size = New System.Drawing.Size(162, 24)
        Me.AnzeigenTSMI.Text = "Anzeigen"
        '
        'LoeschenTSMI
        '
        Me.LoeschenTSMI.Image = CType(resources.GetObject("LoeschenTSMI.Image"), System.Drawing.Image)
        Me.LoeschenTSMI.Name = "LoeschenTSMI"
        Me.LoeschenTSMI.Size = New System.Drawing.Size(162, 24)
        Me.LoeschenTSMI.Text = "Löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'NeuTSMI
        '
        Me.NeuTSMI.AutoToolTip = True
        Me.NeuTSMI.Name = "NeuTSMI"
        Me.NeuTSMI.Size = New System.Drawing.Size(162, 24)
        Me.NeuTSMI.Text = "Neu anlegen"
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Loeschen.Location = New System.Drawing.Point(326, 323)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(96, 28)
        Me.but_Loeschen.TabIndex = 6
        Me.but_Loeschen.Text = "- Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Neu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu.Location = New System.Drawing.Point(10, 323)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(96, 28)
        Me.but_Neu.TabIndex = 3
        Me.but_Neu.Text = "+ Neu"
        '
        'but_Aendern
        '
        Me.but_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Aendern.Location = New System.Drawing.Point(115, 323)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(96, 28)
        Me.but_Aendern.TabIndex = 4
        Me.but_Aendern.Text = "Ändern"
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(576, 136)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(87, 60)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(578, 323)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(86, 28)
        Me.but_Abbrechen.TabIndex = 2
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'chk_NurBanken
        '
        Me.chk_NurBanken.AutoSize = True
        Me.chk_NurBanken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_NurBanken.Location = New System.Drawing.Point(572, 104)
        Me.chk_NurBanken.Name = "chk_NurBanken"
        Me.chk_NurBanken.Size = New System.Drawing.Size(103, 21)
        Me.chk_NurBanken.TabIndex = 8
        Me.chk_NurBanken.Text = "nur Banken"
        Me.chk_NurBanken.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.but_Hilfe, "verb.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.but_Hilfe, System.Windows.Forms.HelpNavigator.Topic)
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(540, 323)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.HelpProvider1.SetShowHelp(Me.but_Hilfe, True)
        Me.but_Hilfe.Size = New System.Drawing.Size(32, 29)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Chk_Versg
        '
        Me.Chk_Versg.AutoSize = True
        Me.Chk_Versg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chk_Versg.Location = New System.Drawing.Point(572, 77)
        Me.Chk_Versg.Name = "Chk_Versg"
        Me.Chk_Versg.Size = New System.Drawing.Size(102, 21)
        Me.Chk_Versg.TabIndex = 218
        Me.Chk_Versg.Text = "nur Versich"
        Me.Chk_Versg.UseVisualStyleBackColor = True
        '
        'Form_Vertragspartner_Liste
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(666, 360)
        Me.Controls.Add(Me.Chk_Versg)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.chk_NurBanken)
        Me.Controls.Add(Me.but_Suchen)
        Me.Controls.Add(Me.but_Anzeigen)
        Me.Controls.Add(Me.LiV_Liste)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_Neu)
        Me.Controls.Add(Me.but_Aendern)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.HelpProvider1.SetHelpKeyword(Me, "vpwahl.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(684, 692)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(684, 273)
        Me.Name = "Form_Vertragspartner_Liste"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Vertragspartner"
        Me.ContextMenuStrip_LiV.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents chk_NurBanken As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Chk_Versg As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip_LiV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AendernTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnzeigenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoeschenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
End Class
