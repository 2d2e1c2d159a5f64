<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DamnumGebuehr
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DamnumGebuehr))
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtdDatum = New System.Windows.Forms.TextBox
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.rad_D = New System.Windows.Forms.RadioButton
        Me.rad_G = New System.Windows.Forms.RadioButton
        Me.lbl_X = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(78, 228)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 15)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Betrag"
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Location = New System.Drawing.Point(128, 226)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtwBetrag.TabIndex = 3
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(78, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Datum"
        '
        'txtdDatum
        '
        Me.txtdDatum.Location = New System.Drawing.Point(128, 200)
        Me.txtdDatum.Name = "txtdDatum"
        Me.txtdDatum.Size = New System.Drawing.Size(100, 20)
        Me.txtdDatum.TabIndex = 2
        Me.txtdDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(242, 272)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 5
        Me.but_Abbrechen.Text = "&Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(161, 272)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 4
        Me.but_OK.Text = "&OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'rad_D
        '
        Me.rad_D.AutoSize = True
        Me.rad_D.Checked = True
        Me.rad_D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_D.Location = New System.Drawing.Point(128, 144)
        Me.rad_D.Name = "rad_D"
        Me.rad_D.Size = New System.Drawing.Size(108, 17)
        Me.rad_D.TabIndex = 0
        Me.rad_D.TabStop = True
        Me.rad_D.Text = "Disagio, Damnum"
        Me.rad_D.UseVisualStyleBackColor = True
        '
        'rad_G
        '
        Me.rad_G.AutoSize = True
        Me.rad_G.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_G.Location = New System.Drawing.Point(128, 167)
        Me.rad_G.Name = "rad_G"
        Me.rad_G.Size = New System.Drawing.Size(72, 17)
        Me.rad_G.TabIndex = 1
        Me.rad_G.Text = "Gebühren"
        Me.rad_G.UseVisualStyleBackColor = True
        '
        'lbl_X
        '
        Me.lbl_X.BackColor = System.Drawing.Color.White
        Me.lbl_X.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_X.Location = New System.Drawing.Point(0, 0)
        Me.lbl_X.Name = "lbl_X"
        Me.lbl_X.Padding = New System.Windows.Forms.Padding(10)
        Me.lbl_X.Size = New System.Drawing.Size(329, 115)
        Me.lbl_X.TabIndex = 118
        Me.lbl_X.Text = resources.GetString("lbl_X.Text")
        '
        'Form_DamnumGebuehr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(329, 307)
        Me.Controls.Add(Me.lbl_X)
        Me.Controls.Add(Me.rad_G)
        Me.Controls.Add(Me.rad_D)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtwBetrag)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdDatum)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_DamnumGebuehr"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Disagio, Gebühr"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdDatum As System.Windows.Forms.TextBox
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents rad_D As System.Windows.Forms.RadioButton
    Friend WithEvents rad_G As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_X As System.Windows.Forms.Label
End Class
