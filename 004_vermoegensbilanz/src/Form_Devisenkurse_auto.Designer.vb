<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Devisenkurse_auto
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.PanelDL = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelDL = New System.Windows.Forms.Label
        Me.Label_WaehrungKurs = New System.Windows.Forms.Label
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.but_KurseAktualisieren = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDL.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.ColumnHeadersHeight = 22
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(0, 122)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 36
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightYellow
        Me.DataGridView1.RowTemplate.Height = 28
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(1086, 621)
        Me.DataGridView1.TabIndex = 121
        '
        'PanelDL
        '
        Me.PanelDL.Controls.Add(Me.Label1)
        Me.PanelDL.Controls.Add(Me.LabelDL)
        Me.PanelDL.Controls.Add(Me.Label_WaehrungKurs)
        Me.PanelDL.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDL.Location = New System.Drawing.Point(0, 62)
        Me.PanelDL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelDL.Name = "PanelDL"
        Me.PanelDL.Size = New System.Drawing.Size(1086, 60)
        Me.PanelDL.TabIndex = 130
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(570, 25)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "Euro-Referenzkurse"
        '
        'LabelDL
        '
        Me.LabelDL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDL.ForeColor = System.Drawing.Color.Black
        Me.LabelDL.Location = New System.Drawing.Point(9, 9)
        Me.LabelDL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDL.Name = "LabelDL"
        Me.LabelDL.Size = New System.Drawing.Size(609, 42)
        Me.LabelDL.TabIndex = 131
        Me.LabelDL.Text = "Kursdownload von der Europäischen Zentralbank (www.ecb.eu)"
        '
        'Label_WaehrungKurs
        '
        Me.Label_WaehrungKurs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_WaehrungKurs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WaehrungKurs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_WaehrungKurs.Location = New System.Drawing.Point(756, 14)
        Me.Label_WaehrungKurs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_WaehrungKurs.Name = "Label_WaehrungKurs"
        Me.Label_WaehrungKurs.Size = New System.Drawing.Size(147, 31)
        Me.Label_WaehrungKurs.TabIndex = 130
        Me.Label_WaehrungKurs.Text = "bitte warten..."
        Me.Label_WaehrungKurs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(944, 9)
        Me.but_schliessen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(124, 43)
        Me.but_schliessen.TabIndex = 132
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        Me.but_schliessen.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 22)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(684, 25)
        Me.Label2.TabIndex = 133
        Me.Label2.Text = "Bitte beachten Sie, dass die Abrechnungskurse der Banken immer geringfügig abweich" & _
            "en."
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.LabelUEBS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(1086, 62)
        Me.LabelUEBS.TabIndex = 134
        Me.LabelUEBS.Text = " Währungen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.but_KurseAktualisieren)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.but_schliessen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 743)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1086, 60)
        Me.Panel1.TabIndex = 135
        '
        'but_KurseAktualisieren
        '
        Me.but_KurseAktualisieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_KurseAktualisieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KurseAktualisieren.Location = New System.Drawing.Point(872, 9)
        Me.but_KurseAktualisieren.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.but_KurseAktualisieren.Name = "but_KurseAktualisieren"
        Me.but_KurseAktualisieren.Size = New System.Drawing.Size(196, 43)
        Me.but_KurseAktualisieren.TabIndex = 134
        Me.but_KurseAktualisieren.Text = "Kurse aktualisieren @"
        Me.but_KurseAktualisieren.UseVisualStyleBackColor = True
        Me.but_KurseAktualisieren.Visible = False
        '
        'Form_Devisenkurse_auto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1086, 803)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelDL)
        Me.Controls.Add(Me.LabelUEBS)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(850, 739)
        Me.Name = "Form_Devisenkurse_auto"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aktuelle Währungskurse"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDL.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PanelDL As System.Windows.Forms.Panel
    Friend WithEvents LabelDL As System.Windows.Forms.Label
    Friend WithEvents Label_WaehrungKurs As System.Windows.Forms.Label
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents but_KurseAktualisieren As System.Windows.Forms.Button
End Class
