<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ueber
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
		Me.LinkLabel_mail = New System.Windows.Forms.LinkLabel
		Me.LinkLabel_url = New System.Windows.Forms.LinkLabel
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.lbl_Name = New System.Windows.Forms.Label
		Me.lbl_Programm = New System.Windows.Forms.Label
		Me.lbl_FullVersion = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lbl_PB = New System.Windows.Forms.Label
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'LinkLabel_mail
		'
		Me.LinkLabel_mail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.LinkLabel_mail.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
		Me.LinkLabel_mail.Location = New System.Drawing.Point(78, 245)
		Me.LinkLabel_mail.Name = "LinkLabel_mail"
		Me.LinkLabel_mail.Size = New System.Drawing.Size(100, 16)
		Me.LinkLabel_mail.TabIndex = 44
		Me.LinkLabel_mail.TabStop = True
		Me.LinkLabel_mail.Text = "info@elrador.example"
		'
		'LinkLabel_url
		'
		Me.LinkLabel_url.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.LinkLabel_url.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
		Me.LinkLabel_url.Location = New System.Drawing.Point(78, 230)
		Me.LinkLabel_url.Name = "LinkLabel_url"
		Me.LinkLabel_url.Size = New System.Drawing.Size(100, 16)
		Me.LinkLabel_url.TabIndex = 43
		Me.LinkLabel_url.TabStop = True
		Me.LinkLabel_url.Text = "www.elrador.example"
		'
		'Label16
		'
		Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label16.Location = New System.Drawing.Point(14, 274)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(355, 29)
		Me.Label16.TabIndex = 42
		Me.Label16.Text = "Diese Software und deren Dokumentation ist urheberrechtlich geschützt. Zuwiderhan" & _
		"dlungen werden straf- und privatrechtlich verfolgt."
		'
		'Label14
		'
		Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label14.Location = New System.Drawing.Point(14, 245)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(64, 16)
		Me.Label14.TabIndex = 40
		Me.Label14.Text = "E-Mail"
		'
		'Label12
		'
		Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label12.Location = New System.Drawing.Point(14, 230)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(64, 16)
		Me.Label12.TabIndex = 39
		Me.Label12.Text = "Internet"
		'
		'lbl_Name
		'
		Me.lbl_Name.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lbl_Name.Location = New System.Drawing.Point(15, 124)
		Me.lbl_Name.Name = "lbl_Name"
		Me.lbl_Name.Size = New System.Drawing.Size(388, 96)
		Me.lbl_Name.TabIndex = 38
		'
		'lbl_Programm
		'
		Me.lbl_Programm.Location = New System.Drawing.Point(79, 78)
		Me.lbl_Programm.Name = "lbl_Programm"
		Me.lbl_Programm.Size = New System.Drawing.Size(290, 16)
		Me.lbl_Programm.TabIndex = 34
		Me.lbl_Programm.Text = "ELRADOR Vermögensbilanz"
		'
		'lbl_FullVersion
		'
		Me.lbl_FullVersion.Location = New System.Drawing.Point(79, 94)
		Me.lbl_FullVersion.Name = "lbl_FullVersion"
		Me.lbl_FullVersion.Size = New System.Drawing.Size(232, 16)
		Me.lbl_FullVersion.TabIndex = 33
		Me.lbl_FullVersion.Text = "0.0.0"
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(15, 94)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(64, 16)
		Me.Label4.TabIndex = 32
		Me.Label4.Text = "Version"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(15, 78)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(64, 16)
		Me.Label3.TabIndex = 31
		Me.Label3.Text = "Programm"
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(15, 37)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(296, 20)
		Me.Label2.TabIndex = 30
		Me.Label2.Text = "by elradorSoftware © W. Vellavo, Musterstadt, 2008-2020"
		'
		'lbl_PB
		'
		Me.lbl_PB.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_PB.Location = New System.Drawing.Point(15, 14)
		Me.lbl_PB.Name = "lbl_PB"
		Me.lbl_PB.Size = New System.Drawing.Size(278, 22)
		Me.lbl_PB.TabIndex = 29
		Me.lbl_PB.Text = "ELRADOR Vermögensbilanz"
		'
		'PictureBox2
		'
		Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBox2.Image = My.Resources.Resources.logo_elrador_enfold_05
		Me.PictureBox2.Location = New System.Drawing.Point(289, 5)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(121, 52)
		Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.PictureBox2.TabIndex = 48
		Me.PictureBox2.TabStop = False
		'
		'Form_ueber
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(417, 310)
		Me.Controls.Add(Me.PictureBox2)
		Me.Controls.Add(Me.LinkLabel_mail)
		Me.Controls.Add(Me.LinkLabel_url)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.lbl_Name)
		Me.Controls.Add(Me.lbl_Programm)
		Me.Controls.Add(Me.lbl_FullVersion)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lbl_PB)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(600, 495)
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(390, 280)
		Me.Name = "Form_ueber"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents LinkLabel_mail As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel_url As System.Windows.Forms.LinkLabel
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents lbl_Name As System.Windows.Forms.Label
	Friend WithEvents lbl_Programm As System.Windows.Forms.Label
	Friend WithEvents lbl_FullVersion As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents lbl_PB As System.Windows.Forms.Label
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
