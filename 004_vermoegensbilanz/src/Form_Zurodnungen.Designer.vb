<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Zurodnungen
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.but_Zuordnen = New System.Windows.Forms.Button
        Me.but_Entfernen = New System.Windows.Forms.Button
        Me.but_Schliessen = New System.Windows.Forms.Button
        Me.DGV_verfgb = New System.Windows.Forms.DataGridView
        Me.DGV_Zuo = New System.Windows.Forms.DataGridView
        Me.DGV_Haupt = New System.Windows.Forms.DataGridView
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.DGV_verfgb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Zuo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Haupt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(10)
        Me.Label1.Size = New System.Drawing.Size(994, 51)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Wählen Sie zuerst links die Hauptversicherung und ordnen Sie dann der Hauptversich" & _
            "erung die möglichen Zusatzabsicherungen hinzu."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Hauptversicherung"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(265, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "zugeordnete Zusatzabsicherungen:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(617, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "verfügbare Zusatzabsicherungen"
        '
        'but_Zuordnen
        '
        Me.but_Zuordnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Zuordnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Zuordnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Zuordnen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Zuordnen.Location = New System.Drawing.Point(524, 208)
        Me.but_Zuordnen.Name = "but_Zuordnen"
        Me.but_Zuordnen.Size = New System.Drawing.Size(91, 30)
        Me.but_Zuordnen.TabIndex = 7
        Me.but_Zuordnen.Text = "<  Zuordnen  <"
        Me.but_Zuordnen.UseVisualStyleBackColor = True
        '
        'but_Entfernen
        '
        Me.but_Entfernen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Entfernen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Entfernen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Entfernen.Location = New System.Drawing.Point(524, 261)
        Me.but_Entfernen.Name = "but_Entfernen"
        Me.but_Entfernen.Size = New System.Drawing.Size(91, 30)
        Me.but_Entfernen.TabIndex = 8
        Me.but_Entfernen.Text = ">  Entfernen   "
        Me.but_Entfernen.UseVisualStyleBackColor = True
        '
        'but_Schliessen
        '
        Me.but_Schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Schliessen.Location = New System.Drawing.Point(907, 657)
        Me.but_Schliessen.Name = "but_Schliessen"
        Me.but_Schliessen.Size = New System.Drawing.Size(75, 23)
        Me.but_Schliessen.TabIndex = 9
        Me.but_Schliessen.Text = "Schließen"
        Me.but_Schliessen.UseVisualStyleBackColor = True
        '
        'DGV_verfgb
        '
        Me.DGV_verfgb.AllowUserToAddRows = False
        Me.DGV_verfgb.AllowUserToDeleteRows = False
        Me.DGV_verfgb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_verfgb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_verfgb.Location = New System.Drawing.Point(620, 104)
        Me.DGV_verfgb.Name = "DGV_verfgb"
        Me.DGV_verfgb.ReadOnly = True
        Me.DGV_verfgb.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_verfgb.Size = New System.Drawing.Size(362, 545)
        Me.DGV_verfgb.TabIndex = 11
        '
        'DGV_Zuo
        '
        Me.DGV_Zuo.AllowUserToAddRows = False
        Me.DGV_Zuo.AllowUserToDeleteRows = False
        Me.DGV_Zuo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Zuo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Zuo.Location = New System.Drawing.Point(268, 104)
        Me.DGV_Zuo.MultiSelect = False
        Me.DGV_Zuo.Name = "DGV_Zuo"
        Me.DGV_Zuo.ReadOnly = True
        Me.DGV_Zuo.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Zuo.Size = New System.Drawing.Size(250, 545)
        Me.DGV_Zuo.TabIndex = 12
        '
        'DGV_Haupt
        '
        Me.DGV_Haupt.AllowUserToAddRows = False
        Me.DGV_Haupt.AllowUserToDeleteRows = False
        Me.DGV_Haupt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV_Haupt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Haupt.Location = New System.Drawing.Point(12, 104)
        Me.DGV_Haupt.MultiSelect = False
        Me.DGV_Haupt.Name = "DGV_Haupt"
        Me.DGV_Haupt.ReadOnly = True
        Me.DGV_Haupt.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Haupt.Size = New System.Drawing.Size(250, 545)
        Me.DGV_Haupt.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(265, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "XXX"
        '
        'Form_Zurodnungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 692)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGV_Haupt)
        Me.Controls.Add(Me.DGV_Zuo)
        Me.Controls.Add(Me.DGV_verfgb)
        Me.Controls.Add(Me.but_Schliessen)
        Me.Controls.Add(Me.but_Entfernen)
        Me.Controls.Add(Me.but_Zuordnen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Zurodnungen"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zurodnungen"
        CType(Me.DGV_verfgb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Zuo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Haupt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents but_Zuordnen As System.Windows.Forms.Button
    Friend WithEvents but_Entfernen As System.Windows.Forms.Button
    Friend WithEvents but_Schliessen As System.Windows.Forms.Button
    Friend WithEvents DGV_verfgb As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_Zuo As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_Haupt As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
