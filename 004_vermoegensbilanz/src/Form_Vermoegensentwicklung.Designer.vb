<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Vermoegensentwicklung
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Vermoegensentwicklung))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.but_VermEntwSpeichern = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupControlSpeichern = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControlDGV = New DevExpress.XtraEditors.GroupControl()
        Me.but_AllesLoeschen = New System.Windows.Forms.Button()
        Me.but_Aendern = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.but_ok = New System.Windows.Forms.Button()
        Me.but_Schliessen = New System.Windows.Forms.Button()
        Me.GroupControlAendern = New DevExpress.XtraEditors.GroupControl()
        Me.txt_Wert2 = New System.Windows.Forms.TextBox()
        Me.txt_Wert1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Bezeichnung = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtwWert = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.GroupControlSpeichern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlSpeichern.SuspendLayout()
        CType(Me.GroupControlDGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDGV.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GroupControlAendern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlAendern.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_VermEntwSpeichern
        '
        Me.but_VermEntwSpeichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VermEntwSpeichern.Image = Global.vermoegensbilanz.My.Resources.Resources.saveHS
        Me.but_VermEntwSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VermEntwSpeichern.Location = New System.Drawing.Point(9, 197)
        Me.but_VermEntwSpeichern.Name = "but_VermEntwSpeichern"
        Me.but_VermEntwSpeichern.Size = New System.Drawing.Size(187, 38)
        Me.but_VermEntwSpeichern.TabIndex = 0
        Me.but_VermEntwSpeichern.TabStop = False
        Me.but_VermEntwSpeichern.Text = "Aktuelle Stände in Historie speichern"
        Me.but_VermEntwSpeichern.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(7)
        Me.Label1.Size = New System.Drawing.Size(203, 200)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Items.AddRange(New Object() {"15.03.2011", "22.04.2011", "18.09.2011"})
        Me.ListBox1.Location = New System.Drawing.Point(9, 52)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(73, 454)
        Me.ListBox1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "vom"
        '
        'GroupControlSpeichern
        '
        Me.GroupControlSpeichern.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControlSpeichern.CaptionImage = Global.vermoegensbilanz.My.Resources.Resources.database_go
        Me.GroupControlSpeichern.Controls.Add(Me.but_VermEntwSpeichern)
        Me.GroupControlSpeichern.Controls.Add(Me.Label1)
        Me.GroupControlSpeichern.Location = New System.Drawing.Point(10, 68)
        Me.GroupControlSpeichern.LookAndFeel.SkinName = "Black"
        Me.GroupControlSpeichern.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlSpeichern.Name = "GroupControlSpeichern"
        Me.GroupControlSpeichern.Size = New System.Drawing.Size(207, 553)
        Me.GroupControlSpeichern.TabIndex = 6
        Me.GroupControlSpeichern.Text = "Aktuelle Stände speichern"
        '
        'GroupControlDGV
        '
        Me.GroupControlDGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlDGV.Controls.Add(Me.but_AllesLoeschen)
        Me.GroupControlDGV.Controls.Add(Me.but_Aendern)
        Me.GroupControlDGV.Controls.Add(Me.ListBox1)
        Me.GroupControlDGV.Controls.Add(Me.Label2)
        Me.GroupControlDGV.Controls.Add(Me.Label3)
        Me.GroupControlDGV.Controls.Add(Me.DGV)
        Me.GroupControlDGV.Location = New System.Drawing.Point(240, 68)
        Me.GroupControlDGV.LookAndFeel.SkinName = "Black"
        Me.GroupControlDGV.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlDGV.Name = "GroupControlDGV"
        Me.GroupControlDGV.Size = New System.Drawing.Size(672, 553)
        Me.GroupControlDGV.TabIndex = 6
        Me.GroupControlDGV.Text = "Bereits gespeicherte Daten ändern"
        '
        'but_AllesLoeschen
        '
        Me.but_AllesLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_AllesLoeschen.Location = New System.Drawing.Point(9, 517)
        Me.but_AllesLoeschen.Name = "but_AllesLoeschen"
        Me.but_AllesLoeschen.Size = New System.Drawing.Size(194, 23)
        Me.but_AllesLoeschen.TabIndex = 33
        Me.but_AllesLoeschen.Text = "Alle Daten eines Tages löschen"
        Me.but_AllesLoeschen.UseVisualStyleBackColor = True
        '
        'but_Aendern
        '
        Me.but_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern.Location = New System.Drawing.Point(582, 517)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(75, 23)
        Me.but_Aendern.TabIndex = 8
        Me.but_Aendern.Text = "Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(87, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "gespeicherte Produkte"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(88, 52)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowCellToolTips = False
        Me.DGV.Size = New System.Drawing.Size(480, 454)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 32
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(114, 26)
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Location = New System.Drawing.Point(122, 136)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 8
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Location = New System.Drawing.Point(41, 136)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 8
        Me.but_ok.Text = "OK"
        Me.but_ok.UseVisualStyleBackColor = True
        '
        'but_Schliessen
        '
        Me.but_Schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Schliessen.Location = New System.Drawing.Point(832, 630)
        Me.but_Schliessen.Name = "but_Schliessen"
        Me.but_Schliessen.Size = New System.Drawing.Size(80, 28)
        Me.but_Schliessen.TabIndex = 7
        Me.but_Schliessen.Text = "Schließen"
        Me.but_Schliessen.UseVisualStyleBackColor = True
        '
        'GroupControlAendern
        '
        Me.GroupControlAendern.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupControlAendern.Appearance.Options.UseBackColor = True
        Me.GroupControlAendern.CaptionImage = Global.vermoegensbilanz.My.Resources.Resources.page_white_edit
        Me.GroupControlAendern.Controls.Add(Me.txt_Wert2)
        Me.GroupControlAendern.Controls.Add(Me.txt_Wert1)
        Me.GroupControlAendern.Controls.Add(Me.Lbl_Bezeichnung)
        Me.GroupControlAendern.Controls.Add(Me.Label5)
        Me.GroupControlAendern.Controls.Add(Me.txtwWert)
        Me.GroupControlAendern.Controls.Add(Me.but_ok)
        Me.GroupControlAendern.Controls.Add(Me.but_Abbrechen)
        Me.GroupControlAendern.Location = New System.Drawing.Point(223, 228)
        Me.GroupControlAendern.LookAndFeel.SkinName = "Black"
        Me.GroupControlAendern.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlAendern.Name = "GroupControlAendern"
        Me.GroupControlAendern.Size = New System.Drawing.Size(207, 174)
        Me.GroupControlAendern.TabIndex = 8
        Me.GroupControlAendern.Text = "Ändern"
        Me.GroupControlAendern.Visible = False
        '
        'txt_Wert2
        '
        Me.txt_Wert2.Location = New System.Drawing.Point(26, 149)
        Me.txt_Wert2.Name = "txt_Wert2"
        Me.txt_Wert2.Size = New System.Drawing.Size(10, 20)
        Me.txt_Wert2.TabIndex = 15
        Me.txt_Wert2.Visible = False
        '
        'txt_Wert1
        '
        Me.txt_Wert1.Location = New System.Drawing.Point(5, 149)
        Me.txt_Wert1.Name = "txt_Wert1"
        Me.txt_Wert1.Size = New System.Drawing.Size(15, 20)
        Me.txt_Wert1.TabIndex = 14
        Me.txt_Wert1.Visible = False
        '
        'Lbl_Bezeichnung
        '
        Me.Lbl_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Bezeichnung.Location = New System.Drawing.Point(12, 35)
        Me.Lbl_Bezeichnung.Name = "Lbl_Bezeichnung"
        Me.Lbl_Bezeichnung.Size = New System.Drawing.Size(168, 36)
        Me.Lbl_Bezeichnung.TabIndex = 13
        Me.Lbl_Bezeichnung.Text = "Bezeichnung"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(102, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Wert / Stand"
        '
        'txtwWert
        '
        Me.txtwWert.Location = New System.Drawing.Point(15, 101)
        Me.txtwWert.Name = "txtwWert"
        Me.txtwWert.Size = New System.Drawing.Size(156, 20)
        Me.txtwWert.TabIndex = 11
        Me.txtwWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(7)
        Me.Label4.Size = New System.Drawing.Size(924, 54)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Form_Vermoegensentwicklung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 667)
        Me.Controls.Add(Me.GroupControlAendern)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupControlSpeichern)
        Me.Controls.Add(Me.GroupControlDGV)
        Me.Controls.Add(Me.but_Schliessen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(850, 485)
        Me.Name = "Form_Vermoegensentwicklung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vermögensentwicklung - Historische Daten "
        CType(Me.GroupControlSpeichern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlSpeichern.ResumeLayout(False)
        CType(Me.GroupControlDGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDGV.ResumeLayout(False)
        Me.GroupControlDGV.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GroupControlAendern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlAendern.ResumeLayout(False)
        Me.GroupControlAendern.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents but_VermEntwSpeichern As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupControlSpeichern As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControlDGV As DevExpress.XtraEditors.GroupControl
    Friend WithEvents but_Schliessen As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControlAendern As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtwWert As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_AllesLoeschen As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Wert2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Wert1 As System.Windows.Forms.TextBox
End Class
