<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_AlteDaten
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_AlteDaten))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV_Uebersicht = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EndgültigLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.but_schliessen = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_Uebersicht = New System.Windows.Forms.TabPage()
        Me.but_zurueckInsDepot = New System.Windows.Forms.Button()
        Me.but_loeschen = New System.Windows.Forms.Button()
        Me.TabPage_Details = New System.Windows.Forms.TabPage()
        Me.DGV_Details = New System.Windows.Forms.DataGridView()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.DGV_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Uebersicht.SuspendLayout()
        Me.TabPage_Details.SuspendLayout()
        CType(Me.DGV_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV_Uebersicht
        '
        Me.DGV_Uebersicht.AllowUserToAddRows = False
        Me.DGV_Uebersicht.AllowUserToDeleteRows = False
        Me.DGV_Uebersicht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV_Uebersicht.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Uebersicht.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Uebersicht.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Uebersicht.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Uebersicht.ColumnHeadersHeight = 22
        Me.DGV_Uebersicht.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Uebersicht.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV_Uebersicht.Location = New System.Drawing.Point(17, 8)
        Me.DGV_Uebersicht.Name = "DGV_Uebersicht"
        Me.DGV_Uebersicht.ReadOnly = True
        Me.DGV_Uebersicht.RowHeadersVisible = False
        Me.DGV_Uebersicht.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Uebersicht.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Uebersicht.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Uebersicht.Size = New System.Drawing.Size(432, 484)
        Me.DGV_Uebersicht.TabIndex = 47
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EndgültigLöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(169, 26)
        '
        'EndgültigLöschenToolStripMenuItem
        '
        Me.EndgültigLöschenToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EndgültigLöschenToolStripMenuItem.Image = CType(resources.GetObject("EndgültigLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EndgültigLöschenToolStripMenuItem.Name = "EndgültigLöschenToolStripMenuItem"
        Me.EndgültigLöschenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.EndgültigLöschenToolStripMenuItem.Text = "endgültig löschen"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1012, 63)
        Me.Panel1.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(10)
        Me.Label1.Size = New System.Drawing.Size(1012, 61)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(885, 601)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(115, 23)
        Me.but_schliessen.TabIndex = 49
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Uebersicht)
        Me.TabControl1.Controls.Add(Me.TabPage_Details)
        Me.TabControl1.Location = New System.Drawing.Point(3, 69)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1006, 524)
        Me.TabControl1.TabIndex = 50
        '
        'TabPage_Uebersicht
        '
        Me.TabPage_Uebersicht.Controls.Add(Me.but_zurueckInsDepot)
        Me.TabPage_Uebersicht.Controls.Add(Me.but_loeschen)
        Me.TabPage_Uebersicht.Controls.Add(Me.DGV_Uebersicht)
        Me.TabPage_Uebersicht.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Uebersicht.Name = "TabPage_Uebersicht"
        Me.TabPage_Uebersicht.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Uebersicht.Size = New System.Drawing.Size(998, 498)
        Me.TabPage_Uebersicht.TabIndex = 0
        Me.TabPage_Uebersicht.Text = "  Übersicht  "
        Me.TabPage_Uebersicht.UseVisualStyleBackColor = True
        '
        'but_zurueckInsDepot
        '
        Me.but_zurueckInsDepot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueckInsDepot.ForeColor = System.Drawing.Color.Black
        Me.but_zurueckInsDepot.Location = New System.Drawing.Point(469, 70)
        Me.but_zurueckInsDepot.Name = "but_zurueckInsDepot"
        Me.but_zurueckInsDepot.Size = New System.Drawing.Size(115, 39)
        Me.but_zurueckInsDepot.TabIndex = 50
        Me.but_zurueckInsDepot.Text = "Daten wieder in das Depot aufnehmen"
        Me.but_zurueckInsDepot.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(469, 125)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(115, 28)
        Me.but_loeschen.TabIndex = 50
        Me.but_loeschen.Text = "endgültig löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'TabPage_Details
        '
        Me.TabPage_Details.Controls.Add(Me.DGV_Details)
        Me.TabPage_Details.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Details.Name = "TabPage_Details"
        Me.TabPage_Details.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Details.Size = New System.Drawing.Size(998, 498)
        Me.TabPage_Details.TabIndex = 1
        Me.TabPage_Details.Text = "   Details   "
        Me.TabPage_Details.UseVisualStyleBackColor = True
        '
        'DGV_Details
        '
        Me.DGV_Details.AllowUserToAddRows = False
        Me.DGV_Details.AllowUserToDeleteRows = False
        Me.DGV_Details.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Details.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Details.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Details.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Details.ColumnHeadersHeight = 22
        Me.DGV_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Details.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Details.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Details.Name = "DGV_Details"
        Me.DGV_Details.ReadOnly = True
        Me.DGV_Details.RowHeadersVisible = False
        Me.DGV_Details.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Details.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Details.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Details.Size = New System.Drawing.Size(992, 492)
        Me.DGV_Details.TabIndex = 48
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkdepot.chm"
        '
        'Form_AlteDaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 636)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.but_schliessen)
        Me.HelpProvider1.SetHelpKeyword(Me, "altedaten.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 400)
        Me.Name = "Form_AlteDaten"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Alte Daten ( Daten ausgebuchter Wertpapiere)"
        CType(Me.DGV_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Uebersicht.ResumeLayout(False)
        Me.TabPage_Details.ResumeLayout(False)
        CType(Me.DGV_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV_Uebersicht As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Uebersicht As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Details As System.Windows.Forms.TabPage
    Friend WithEvents DGV_Details As System.Windows.Forms.DataGridView
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EndgültigLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_zurueckInsDepot As System.Windows.Forms.Button
End Class
