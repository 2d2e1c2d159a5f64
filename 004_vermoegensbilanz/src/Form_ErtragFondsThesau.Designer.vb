<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ErtragFondsThesau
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ErtragFondsThesau))
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.ToolTipControllerSofort = New DevExpress.Utils.ToolTipController(Me.components)
        Me.lbl_Bezeichnung = New System.Windows.Forms.Label()
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_OK = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_ISIN = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt5Stueck = New System.Windows.Forms.TextBox()
        Me.txtdDatum = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 50000
        '
        'ToolTipControllerSofort
        '
        Me.ToolTipControllerSofort.AutoPopDelay = 50000
        Me.ToolTipControllerSofort.InitialDelay = 1
        Me.ToolTipControllerSofort.ReshowDelay = 1
        Me.ToolTipControllerSofort.Rounded = True
        '
        'lbl_Bezeichnung
        '
        Me.lbl_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bezeichnung.Location = New System.Drawing.Point(14, 7)
        Me.lbl_Bezeichnung.Name = "lbl_Bezeichnung"
        Me.lbl_Bezeichnung.Size = New System.Drawing.Size(329, 15)
        Me.lbl_Bezeichnung.TabIndex = 11
        Me.lbl_Bezeichnung.Text = "WP-Bezeichnung"
        Me.lbl_Bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Abbrechen.Location = New System.Drawing.Point(504, 5)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 1
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_OK.Location = New System.Drawing.Point(423, 5)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 0
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.but_Abbrechen)
        Me.Panel1.Controls.Add(Me.but_OK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 338)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(586, 35)
        Me.Panel1.TabIndex = 384
        '
        'Lbl_ISIN
        '
        Me.Lbl_ISIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ISIN.Location = New System.Drawing.Point(422, 7)
        Me.Lbl_ISIN.Name = "Lbl_ISIN"
        Me.Lbl_ISIN.Size = New System.Drawing.Size(116, 15)
        Me.Lbl_ISIN.TabIndex = 11
        Me.Lbl_ISIN.Text = "DE0000000000"
        Me.Lbl_ISIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lbl_Bezeichnung)
        Me.Panel2.Controls.Add(Me.Lbl_ISIN)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(586, 29)
        Me.Panel2.TabIndex = 385
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 365
        Me.Label2.Text = "Fondsanteile Stück"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 362
        Me.Label1.Text = "Datum  "
        '
        'txt5Stueck
        '
        Me.txt5Stueck.Location = New System.Drawing.Point(123, 115)
        Me.txt5Stueck.Name = "txt5Stueck"
        Me.txt5Stueck.Size = New System.Drawing.Size(100, 20)
        Me.txt5Stueck.TabIndex = 358
        Me.txt5Stueck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdDatum
        '
        Me.txtdDatum.Location = New System.Drawing.Point(123, 88)
        Me.txtdDatum.Name = "txtdDatum"
        Me.txtdDatum.Size = New System.Drawing.Size(100, 20)
        Me.txtdDatum.TabIndex = 356
        Me.txtdDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(494, 26)
        Me.Label3.TabIndex = 418
        Me.Label3.Text = "Bei thesaurierenden Fonds erhalten Sie als Ertrag weitere Fondsanteile auf dem De" & _
            "pot gutgeschrieben. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Erfassen Sie hier das Datum und die Anzahl der Fondsanteile (5 N" & _
            "achkommastellen sind möglich)."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(573, 56)
        Me.Label4.TabIndex = 419
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Form_ErtragFondsThesau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(586, 373)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt5Stueck)
        Me.Controls.Add(Me.txtdDatum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ErtragFondsThesau"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ertrag thesaurierender Fonds"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ToolTipControllerSofort As DevExpress.Utils.ToolTipController
    Friend WithEvents lbl_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ISIN As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt5Stueck As System.Windows.Forms.TextBox
    Friend WithEvents txtdDatum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
