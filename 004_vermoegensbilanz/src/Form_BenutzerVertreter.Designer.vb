<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_BenutzerVertreter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupControl_Medizin = New DevExpress.XtraEditors.GroupControl()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip_Vertretung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HinzufuegenMEdizinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntfernenMedizinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_Schliessen = New System.Windows.Forms.Button()
        Me.ComGUser = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.but_Hinzufuegen = New System.Windows.Forms.Button()
        Me.but_Entfernen = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.GroupControl_Medizin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl_Medizin.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Vertretung.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(356, 26)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Vertreter für"
        '
        'GroupControl_Medizin
        '
        Me.GroupControl_Medizin.AppearanceCaption.ForeColor = System.Drawing.Color.DimGray
        Me.GroupControl_Medizin.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl_Medizin.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.GroupControl_Medizin.CaptionImageLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl_Medizin.Controls.Add(Me.DGV)
        Me.GroupControl_Medizin.Location = New System.Drawing.Point(0, 29)
        Me.GroupControl_Medizin.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl_Medizin.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl_Medizin.Name = "GroupControl_Medizin"
        Me.GroupControl_Medizin.Size = New System.Drawing.Size(356, 143)
        Me.GroupControl_Medizin.TabIndex = 20
        Me.GroupControl_Medizin.Text = "folgende Personen können Ihre Kunden bearbeiten:"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.ColumnHeadersVisible = False
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(2, 20)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.Size = New System.Drawing.Size(352, 121)
        Me.DGV.TabIndex = 0
        '
        'ContextMenuStrip_Vertretung
        '
        Me.ContextMenuStrip_Vertretung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HinzufuegenMEdizinToolStripMenuItem, Me.EntfernenMedizinToolStripMenuItem})
        Me.ContextMenuStrip_Vertretung.Name = "ContextMenuStrip_Krankheit"
        Me.ContextMenuStrip_Vertretung.Size = New System.Drawing.Size(135, 48)
        '
        'HinzufuegenMEdizinToolStripMenuItem
        '
        Me.HinzufuegenMEdizinToolStripMenuItem.Name = "HinzufuegenMEdizinToolStripMenuItem"
        Me.HinzufuegenMEdizinToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.HinzufuegenMEdizinToolStripMenuItem.Text = "hinzufügen"
        '
        'EntfernenMedizinToolStripMenuItem
        '
        Me.EntfernenMedizinToolStripMenuItem.Name = "EntfernenMedizinToolStripMenuItem"
        Me.EntfernenMedizinToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.EntfernenMedizinToolStripMenuItem.Text = "entfernen"
        '
        'but_Schliessen
        '
        Me.but_Schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Schliessen.Location = New System.Drawing.Point(260, 268)
        Me.but_Schliessen.Name = "but_Schliessen"
        Me.but_Schliessen.Size = New System.Drawing.Size(84, 23)
        Me.but_Schliessen.TabIndex = 21
        Me.but_Schliessen.Text = "Schließen"
        '
        'ComGUser
        '
        Me.ComGUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComGUser.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComGUser.FormattingEnabled = True
        Me.ComGUser.Location = New System.Drawing.Point(12, 193)
        Me.ComGUser.Name = "ComGUser"
        Me.ComGUser.Size = New System.Drawing.Size(176, 23)
        Me.ComGUser.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "hinzufügen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(198, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "entfernen"
        '
        'but_Hinzufuegen
        '
        Me.but_Hinzufuegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hinzufuegen.Location = New System.Drawing.Point(12, 222)
        Me.but_Hinzufuegen.Name = "but_Hinzufuegen"
        Me.but_Hinzufuegen.Size = New System.Drawing.Size(176, 23)
        Me.but_Hinzufuegen.TabIndex = 25
        Me.but_Hinzufuegen.Text = "hinzufügen"
        '
        'but_Entfernen
        '
        Me.but_Entfernen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Entfernen.Location = New System.Drawing.Point(198, 222)
        Me.but_Entfernen.Name = "but_Entfernen"
        Me.but_Entfernen.Size = New System.Drawing.Size(146, 23)
        Me.but_Entfernen.TabIndex = 26
        Me.but_Entfernen.Text = "entfernen"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(0, 258)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(356, 2)
        Me.Label4.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(204, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "(zuerst in Liste markieren)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(9, 268)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(177, 26)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Betreuer mit Cheffunktion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "haben immer Zugriff auf alle" & _
            " Kunden"
        '
        'Form_BenutzerVertreter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 301)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComGUser)
        Me.Controls.Add(Me.but_Hinzufuegen)
        Me.Controls.Add(Me.but_Entfernen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupControl_Medizin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_Schliessen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_BenutzerVertreter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vertretung"
        CType(Me.GroupControl_Medizin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl_Medizin.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Vertretung.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupControl_Medizin As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ContextMenuStrip_Vertretung As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HinzufuegenMEdizinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntfernenMedizinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_Schliessen As System.Windows.Forms.Button
    Friend WithEvents ComGUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents but_Hinzufuegen As System.Windows.Forms.Button
    Friend WithEvents but_Entfernen As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
