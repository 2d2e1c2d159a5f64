<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_WPKaufVerkaufListe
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.dtp_von = New System.Windows.Forms.DateTimePicker
        Me.dtp_Bis = New System.Windows.Forms.DateTimePicker
        Me.Com_Jahr = New System.Windows.Forms.ComboBox
        Me.labelJahr = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_Bezeichnung = New System.Windows.Forms.Label
        Me.But_ReportDesign = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.But_Report = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeight = 22
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Location = New System.Drawing.Point(0, 78)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DGV.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV.Size = New System.Drawing.Size(832, 477)
        Me.DGV.TabIndex = 80
        '
        'dtp_von
        '
        Me.dtp_von.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_von.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_von.Location = New System.Drawing.Point(223, 41)
        Me.dtp_von.Name = "dtp_von"
        Me.dtp_von.Size = New System.Drawing.Size(86, 21)
        Me.dtp_von.TabIndex = 81
        '
        'dtp_Bis
        '
        Me.dtp_Bis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Bis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Bis.Location = New System.Drawing.Point(345, 41)
        Me.dtp_Bis.Name = "dtp_Bis"
        Me.dtp_Bis.Size = New System.Drawing.Size(87, 21)
        Me.dtp_Bis.TabIndex = 82
        '
        'Com_Jahr
        '
        Me.Com_Jahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Jahr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Jahr.FormattingEnabled = True
        Me.Com_Jahr.Items.AddRange(New Object() {"2010", "2011"})
        Me.Com_Jahr.Location = New System.Drawing.Point(53, 40)
        Me.Com_Jahr.Name = "Com_Jahr"
        Me.Com_Jahr.Size = New System.Drawing.Size(121, 23)
        Me.Com_Jahr.TabIndex = 83
        '
        'labelJahr
        '
        Me.labelJahr.AutoSize = True
        Me.labelJahr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelJahr.Location = New System.Drawing.Point(16, 43)
        Me.labelJahr.Name = "labelJahr"
        Me.labelJahr.Size = New System.Drawing.Size(31, 15)
        Me.labelJahr.TabIndex = 84
        Me.labelJahr.Text = "Jahr"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(191, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 15)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "von"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(315, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 15)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "bis"
        '
        'lbl_Bezeichnung
        '
        Me.lbl_Bezeichnung.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bezeichnung.ForeColor = System.Drawing.Color.Black
        Me.lbl_Bezeichnung.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Bezeichnung.Name = "lbl_Bezeichnung"
        Me.lbl_Bezeichnung.Size = New System.Drawing.Size(549, 19)
        Me.lbl_Bezeichnung.TabIndex = 85
        Me.lbl_Bezeichnung.Text = "Wertpapierkäufe und -verkäufe"
        '
        'But_ReportDesign
        '
        Me.But_ReportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_ReportDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_ReportDesign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_ReportDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_ReportDesign.Location = New System.Drawing.Point(672, 561)
        Me.But_ReportDesign.Name = "But_ReportDesign"
        Me.But_ReportDesign.Size = New System.Drawing.Size(84, 23)
        Me.But_ReportDesign.TabIndex = 447
        Me.But_ReportDesign.Text = "Report Design"
        Me.But_ReportDesign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_ReportDesign.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 569)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 13)
        Me.Label1.TabIndex = 451
        Me.Label1.Text = "* in Währung, andere in EUR"
        '
        'But_Report
        '
        Me.But_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Report.Image = My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(762, 561)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(59, 23)
        Me.But_Report.TabIndex = 450
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Report.UseVisualStyleBackColor = True
        '
        'Form_WPKaufVerkaufListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(833, 592)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.But_Report)
        Me.Controls.Add(Me.But_ReportDesign)
        Me.Controls.Add(Me.lbl_Bezeichnung)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.labelJahr)
        Me.Controls.Add(Me.Com_Jahr)
        Me.Controls.Add(Me.dtp_Bis)
        Me.Controls.Add(Me.dtp_von)
        Me.Controls.Add(Me.DGV)
        Me.Name = "Form_WPKaufVerkaufListe"
        Me.Text = "Form_WPKaufVerkaufListe"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents dtp_von As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_Bis As System.Windows.Forms.DateTimePicker
    Friend WithEvents Com_Jahr As System.Windows.Forms.ComboBox
    Friend WithEvents labelJahr As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents But_ReportDesign As System.Windows.Forms.Button
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
