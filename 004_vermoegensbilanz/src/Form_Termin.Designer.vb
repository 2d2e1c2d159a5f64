<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Termin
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
        Me.components = New System.ComponentModel.Container
        Me.dtp_Datum = New System.Windows.Forms.DateTimePicker
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.txt_Text = New System.Windows.Forms.TextBox
        Me.chk_Erledigt = New System.Windows.Forms.CheckBox
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComiPersNr = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_Kunde = New System.Windows.Forms.Label
        Me.chk_Intern = New System.Windows.Forms.CheckBox
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.LabelAnz = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'dtp_Datum
        '
        Me.dtp_Datum.Location = New System.Drawing.Point(108, 66)
        Me.dtp_Datum.Name = "dtp_Datum"
        Me.dtp_Datum.Size = New System.Drawing.Size(228, 21)
        Me.dtp_Datum.TabIndex = 2
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtwBetrag.Location = New System.Drawing.Point(108, 183)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 4
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Text
        '
        Me.txt_Text.AcceptsReturn = True
        Me.txt_Text.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Text.Location = New System.Drawing.Point(108, 93)
        Me.txt_Text.MaxLength = 255
        Me.txt_Text.Multiline = True
        Me.txt_Text.Name = "txt_Text"
        Me.txt_Text.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Text.Size = New System.Drawing.Size(405, 84)
        Me.txt_Text.TabIndex = 3
        '
        'chk_Erledigt
        '
        Me.chk_Erledigt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk_Erledigt.AutoSize = True
        Me.chk_Erledigt.Location = New System.Drawing.Point(108, 253)
        Me.chk_Erledigt.Name = "chk_Erledigt"
        Me.chk_Erledigt.Size = New System.Drawing.Size(67, 19)
        Me.chk_Erledigt.TabIndex = 6
        Me.chk_Erledigt.Text = "erledigt"
        Me.chk_Erledigt.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_OK.Location = New System.Drawing.Point(333, 248)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(87, 27)
        Me.but_OK.TabIndex = 7
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Abbrechen.Location = New System.Drawing.Point(426, 248)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(87, 27)
        Me.but_Abbrechen.TabIndex = 8
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Datum"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 186)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "ggf. Betrag"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Beschreibung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Kunde"
        '
        'ComiPersNr
        '
        Me.ComiPersNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiPersNr.FormattingEnabled = True
        Me.ComiPersNr.Location = New System.Drawing.Point(108, 37)
        Me.ComiPersNr.Name = "ComiPersNr"
        Me.ComiPersNr.Size = New System.Drawing.Size(228, 23)
        Me.ComiPersNr.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Person"
        '
        'lbl_Kunde
        '
        Me.lbl_Kunde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Kunde.Location = New System.Drawing.Point(108, 10)
        Me.lbl_Kunde.Name = "lbl_Kunde"
        Me.lbl_Kunde.Size = New System.Drawing.Size(228, 21)
        Me.lbl_Kunde.TabIndex = 0
        Me.lbl_Kunde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_Intern
        '
        Me.chk_Intern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk_Intern.AutoSize = True
        Me.chk_Intern.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Intern.Location = New System.Drawing.Point(108, 210)
        Me.chk_Intern.Name = "chk_Intern"
        Me.chk_Intern.Size = New System.Drawing.Size(343, 19)
        Me.chk_Intern.TabIndex = 5
        Me.chk_Intern.Text = "interner Termin  (wird im Kundendokument nicht gedruckt)"
        Me.ToolTipController1.SetToolTip(Me.chk_Intern, "Wird im Druck für Kunden nicht aufgeführt")
        Me.chk_Intern.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_Loeschen.Location = New System.Drawing.Point(13, 248)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(87, 27)
        Me.but_Loeschen.TabIndex = 9
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'LabelAnz
        '
        Me.LabelAnz.AutoSize = True
        Me.LabelAnz.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnz.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelAnz.Location = New System.Drawing.Point(10, 114)
        Me.LabelAnz.Name = "LabelAnz"
        Me.LabelAnz.Size = New System.Drawing.Size(87, 14)
        Me.LabelAnz.TabIndex = 16
        Me.LabelAnz.Text = "0 v. max. 255 St."
        '
        'Form_Termin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(525, 287)
        Me.Controls.Add(Me.txt_Text)
        Me.Controls.Add(Me.LabelAnz)
        Me.Controls.Add(Me.chk_Intern)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComiPersNr)
        Me.Controls.Add(Me.lbl_Kunde)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.chk_Erledigt)
        Me.Controls.Add(Me.txtwBetrag)
        Me.Controls.Add(Me.dtp_Datum)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(541, 325)
        Me.Name = "Form_Termin"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Termin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtp_Datum As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txt_Text As System.Windows.Forms.TextBox
    Friend WithEvents chk_Erledigt As System.Windows.Forms.CheckBox
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComiPersNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Kunde As System.Windows.Forms.Label
    Friend WithEvents chk_Intern As System.Windows.Forms.CheckBox
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents LabelAnz As System.Windows.Forms.Label

End Class
