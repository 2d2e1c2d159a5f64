<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_VerwZweckDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_VerwZweckDetails))
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.lbl_Konto = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LabelVerwendung = New System.Windows.Forms.Label
        Me.lblwRate = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbl_VP = New System.Windows.Forms.Label
        Me.LabelVP = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.lblwStand = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LblZeitraum = New System.Windows.Forms.Label
        Me.com_Verwendung = New System.Windows.Forms.ComboBox
        Me.lbl_erfRate = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtdVwzZielDatum = New System.Windows.Forms.TextBox
        Me.txtwZielbetrag = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.but_berechnen = New System.Windows.Forms.Button
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.lbl_Konto)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.LabelVerwendung)
        Me.GroupControl2.Controls.Add(Me.lblwRate)
        Me.GroupControl2.Controls.Add(Me.Label13)
        Me.GroupControl2.Controls.Add(Me.lbl_VP)
        Me.GroupControl2.Controls.Add(Me.LabelVP)
        Me.GroupControl2.Controls.Add(Me.comiVerwendung)
        Me.GroupControl2.Controls.Add(Me.lblwStand)
        Me.GroupControl2.Controls.Add(Me.Label9)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(470, 124)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Vermögen - Konto"
        '
        'lbl_Konto
        '
        Me.lbl_Konto.AutoSize = True
        Me.lbl_Konto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Konto.Location = New System.Drawing.Point(123, 30)
        Me.lbl_Konto.Name = "lbl_Konto"
        Me.lbl_Konto.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Konto.TabIndex = 0
        Me.lbl_Konto.Text = ">"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 15)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Vermögen / Konto"
        '
        'LabelVerwendung
        '
        Me.LabelVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVerwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelVerwendung.Location = New System.Drawing.Point(5, 88)
        Me.LabelVerwendung.Name = "LabelVerwendung"
        Me.LabelVerwendung.Size = New System.Drawing.Size(115, 23)
        Me.LabelVerwendung.TabIndex = 794
        Me.LabelVerwendung.Text = "Verwendungszweck"
        Me.LabelVerwendung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelVerwendung.Visible = False
        '
        'lblwRate
        '
        Me.lblwRate.AutoSize = True
        Me.lblwRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwRate.Location = New System.Drawing.Point(320, 50)
        Me.lblwRate.Name = "lblwRate"
        Me.lblwRate.Size = New System.Drawing.Size(31, 15)
        Me.lblwRate.TabIndex = 3
        Me.lblwRate.Text = "0,00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(281, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 15)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Rate"
        '
        'lbl_VP
        '
        Me.lbl_VP.AutoSize = True
        Me.lbl_VP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VP.Location = New System.Drawing.Point(123, 70)
        Me.lbl_VP.Name = "lbl_VP"
        Me.lbl_VP.Size = New System.Drawing.Size(14, 15)
        Me.lbl_VP.TabIndex = 2
        Me.lbl_VP.Text = ">"
        '
        'LabelVP
        '
        Me.LabelVP.AutoSize = True
        Me.LabelVP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVP.Location = New System.Drawing.Point(5, 70)
        Me.LabelVP.Name = "LabelVP"
        Me.LabelVP.Size = New System.Drawing.Size(91, 15)
        Me.LabelVP.TabIndex = 7
        Me.LabelVP.Text = "Vertragspartner"
        '
        'comiVerwendung
        '
        Me.comiVerwendung.BackColor = System.Drawing.SystemColors.Window
        Me.comiVerwendung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiVerwendung.Location = New System.Drawing.Point(126, 89)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(188, 23)
        Me.comiVerwendung.TabIndex = 793
        Me.comiVerwendung.Visible = False
        '
        'lblwStand
        '
        Me.lblwStand.AutoSize = True
        Me.lblwStand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwStand.Location = New System.Drawing.Point(123, 50)
        Me.lblwStand.Name = "lblwStand"
        Me.lblwStand.Size = New System.Drawing.Size(31, 15)
        Me.lblwStand.TabIndex = 1
        Me.lblwStand.Text = "0,00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Stand"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.txt_Memo)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 336)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(470, 147)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Bemerkungen"
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(2, 20)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(466, 125)
        Me.txt_Memo.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.LblZeitraum)
        Me.GroupControl1.Controls.Add(Me.but_berechnen)
        Me.GroupControl1.Controls.Add(Me.com_Verwendung)
        Me.GroupControl1.Controls.Add(Me.lbl_erfRate)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.txtdVwzZielDatum)
        Me.GroupControl1.Controls.Add(Me.txtwZielbetrag)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 133)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(470, 197)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Zweck / Ziel der Anlage"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(5, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(347, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Das Geld wird (voraussichtlich) benötigt am:"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(5, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(347, 16)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Hierfür werden insgesamt gebraucht:                                          €"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(5, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(346, 52)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'LblZeitraum
        '
        Me.LblZeitraum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZeitraum.Location = New System.Drawing.Point(5, 101)
        Me.LblZeitraum.Name = "LblZeitraum"
        Me.LblZeitraum.Size = New System.Drawing.Size(280, 15)
        Me.LblZeitraum.TabIndex = 4
        Me.LblZeitraum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com_Verwendung
        '
        Me.com_Verwendung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.com_Verwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Verwendung.FormattingEnabled = True
        Me.com_Verwendung.Items.AddRange(New Object() {"Auto", "Wohnungseinrichtung", "Immobilienkauf", "Renovierung", "Darlehenstilgung", "Existenzgründung", "sonstiges (einfach erfassen)"})
        Me.com_Verwendung.Location = New System.Drawing.Point(186, 26)
        Me.com_Verwendung.MaxDropDownItems = 20
        Me.com_Verwendung.MaxLength = 100
        Me.com_Verwendung.Name = "com_Verwendung"
        Me.com_Verwendung.Size = New System.Drawing.Size(272, 23)
        Me.com_Verwendung.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.com_Verwendung, "Zweck der Anlage. Wofür wird es gebraucht? Wählen Sie aus oder erfassen Sie.")
        '
        'lbl_erfRate
        '
        Me.lbl_erfRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_erfRate.Location = New System.Drawing.Point(343, 122)
        Me.lbl_erfRate.Name = "lbl_erfRate"
        Me.lbl_erfRate.Size = New System.Drawing.Size(115, 15)
        Me.lbl_erfRate.TabIndex = 3
        Me.lbl_erfRate.Text = "0,00"
        Me.lbl_erfRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "erforderliche Rate"
        '
        'txtdVwzZielDatum
        '
        Me.txtdVwzZielDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVwzZielDatum.Location = New System.Drawing.Point(358, 82)
        Me.txtdVwzZielDatum.MaxLength = 20
        Me.txtdVwzZielDatum.Name = "txtdVwzZielDatum"
        Me.txtdVwzZielDatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdVwzZielDatum.TabIndex = 2
        Me.txtdVwzZielDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwZielbetrag
        '
        Me.txtwZielbetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwZielbetrag.Location = New System.Drawing.Point(358, 55)
        Me.txtwZielbetrag.MaxLength = 100
        Me.txtwZielbetrag.Name = "txtwZielbetrag"
        Me.txtwZielbetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwZielbetrag.TabIndex = 1
        Me.txtwZielbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Anlage / Sparen / Ansparen  für"
        Me.ToolTip1.SetToolTip(Me.Label1, "Zweck der Anlage. Wofür wird es gebraucht? Wählen Sie aus oder erfassen Sie.")
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(-1, 492)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(497, 2)
        Me.Label8.TabIndex = 10
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Location = New System.Drawing.Point(407, 504)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 2
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Location = New System.Drawing.Point(326, 504)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupControl2)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupControl1)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupControl3)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(9, 12)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(480, 478)
        Me.FlowLayoutPanel1.TabIndex = 11
        '
        'but_berechnen
        '
        Me.but_berechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_berechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_berechnen.ForeColor = System.Drawing.Color.DimGray
        Me.but_berechnen.Location = New System.Drawing.Point(383, 168)
        Me.but_berechnen.Name = "but_berechnen"
        Me.but_berechnen.Size = New System.Drawing.Size(75, 23)
        Me.but_berechnen.TabIndex = 0
        Me.but_berechnen.Text = "berechnen"
        Me.but_berechnen.UseVisualStyleBackColor = True
        '
        'Form_VerwZweckDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 539)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_VerwZweckDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Verwendungszweck - Details"
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtwZielbetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtdVwzZielDatum As System.Windows.Forms.TextBox
    Friend WithEvents lbl_erfRate As System.Windows.Forms.Label
    Friend WithEvents LblZeitraum As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents com_Verwendung As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_VP As System.Windows.Forms.Label
    Friend WithEvents LabelVP As System.Windows.Forms.Label
    Friend WithEvents lblwStand As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblwRate As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_Konto As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelVerwendung As System.Windows.Forms.Label
    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents but_berechnen As System.Windows.Forms.Button
End Class
