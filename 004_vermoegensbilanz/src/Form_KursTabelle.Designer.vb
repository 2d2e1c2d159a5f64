<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_KursTabelle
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_KursTabelle))
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.LabelHW = New System.Windows.Forms.Label
        Me.PictureBoxDownload = New System.Windows.Forms.PictureBox
        Me.PictureBoxSuchen = New System.Windows.Forms.PictureBox
        Me.DGV_Depot = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Wertveraenderung = New System.Windows.Forms.Label
        Me.Label = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSuchen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Depot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(0, 21)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.RowTemplate.Height = 24
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.Size = New System.Drawing.Size(1064, 377)
        Me.DGV.TabIndex = 0
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(974, 649)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(102, 23)
        Me.but_schliessen.TabIndex = 2
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        Me.but_schliessen.Visible = False
        '
        'LabelHW
        '
        Me.LabelHW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHW.BackColor = System.Drawing.Color.Transparent
        Me.LabelHW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHW.ForeColor = System.Drawing.Color.Red
        Me.LabelHW.Location = New System.Drawing.Point(12, 12)
        Me.LabelHW.Name = "LabelHW"
        Me.LabelHW.Size = New System.Drawing.Size(1064, 20)
        Me.LabelHW.TabIndex = 4
        Me.LabelHW.Text = "Verbindung wird aufgebaut - bitte warten..."
        Me.LabelHW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxDownload
        '
        Me.PictureBoxDownload.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxDownload.Image = CType(resources.GetObject("PictureBoxDownload.Image"), System.Drawing.Image)
        Me.PictureBoxDownload.Location = New System.Drawing.Point(12, 3)
        Me.PictureBoxDownload.Name = "PictureBoxDownload"
        Me.PictureBoxDownload.Size = New System.Drawing.Size(24, 29)
        Me.PictureBoxDownload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxDownload.TabIndex = 5
        Me.PictureBoxDownload.TabStop = False
        Me.PictureBoxDownload.Visible = False
        '
        'PictureBoxSuchen
        '
        Me.PictureBoxSuchen.Image = My.Resources.Resources.hourglass
        Me.PictureBoxSuchen.Location = New System.Drawing.Point(12, 3)
        Me.PictureBoxSuchen.Name = "PictureBoxSuchen"
        Me.PictureBoxSuchen.Size = New System.Drawing.Size(24, 31)
        Me.PictureBoxSuchen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxSuchen.TabIndex = 6
        Me.PictureBoxSuchen.TabStop = False
        '
        'DGV_Depot
        '
        Me.DGV_Depot.AllowUserToAddRows = False
        Me.DGV_Depot.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Depot.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Depot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Depot.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Depot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Depot.Location = New System.Drawing.Point(0, 21)
        Me.DGV_Depot.MultiSelect = False
        Me.DGV_Depot.Name = "DGV_Depot"
        Me.DGV_Depot.ReadOnly = True
        Me.DGV_Depot.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Depot.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Depot.RowTemplate.Height = 24
        Me.DGV_Depot.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Depot.Size = New System.Drawing.Size(1064, 181)
        Me.DGV_Depot.TabIndex = 7
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lbl_Wertveraenderung)
        Me.Panel2.Controls.Add(Me.Label)
        Me.Panel2.Location = New System.Drawing.Point(12, 819)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1209, 34)
        Me.Panel2.TabIndex = 72
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1116, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 17)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Euro"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Wertveraenderung
        '
        Me.lbl_Wertveraenderung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Wertveraenderung.BackColor = System.Drawing.Color.White
        Me.lbl_Wertveraenderung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Wertveraenderung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Wertveraenderung.Location = New System.Drawing.Point(1017, 6)
        Me.lbl_Wertveraenderung.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Wertveraenderung.Name = "lbl_Wertveraenderung"
        Me.lbl_Wertveraenderung.Size = New System.Drawing.Size(90, 17)
        Me.lbl_Wertveraenderung.TabIndex = 66
        Me.lbl_Wertveraenderung.Text = "0,00"
        Me.lbl_Wertveraenderung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label
        '
        Me.Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label.BackColor = System.Drawing.Color.Transparent
        Me.Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.Location = New System.Drawing.Point(874, 6)
        Me.Label.Margin = New System.Windows.Forms.Padding(0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(140, 17)
        Me.Label.TabIndex = 42
        Me.Label.Text = "Wertveränderung"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 38)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGV_Depot)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Size = New System.Drawing.Size(1064, 604)
        Me.SplitContainer1.SplitterDistance = 398
        Me.SplitContainer1.TabIndex = 73
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1064, 21)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Wertpapiere"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1064, 21)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Depots"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_KursTabelle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1084, 681)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBoxDownload)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.PictureBoxSuchen)
        Me.Controls.Add(Me.LabelHW)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_KursTabelle"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Kursaktualisierung"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSuchen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Depot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents LabelHW As System.Windows.Forms.Label
    Friend WithEvents PictureBoxDownload As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSuchen As System.Windows.Forms.PictureBox
    Friend WithEvents DGV_Depot As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Wertveraenderung As System.Windows.Forms.Label
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
