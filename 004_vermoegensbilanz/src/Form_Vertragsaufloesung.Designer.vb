<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Vertragsaufloesung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang darin, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Vertragsaufloesung))
        Me.dtp_aufloesungsdatum = New System.Windows.Forms.DateTimePicker
        Me.LabelDatum = New System.Windows.Forms.Label
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.Label_Frage = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'dtp_aufloesungsdatum
        '
        Me.dtp_aufloesungsdatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtp_aufloesungsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_aufloesungsdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_aufloesungsdatum.Location = New System.Drawing.Point(152, 136)
        Me.dtp_aufloesungsdatum.Name = "dtp_aufloesungsdatum"
        Me.dtp_aufloesungsdatum.Size = New System.Drawing.Size(100, 21)
        Me.dtp_aufloesungsdatum.TabIndex = 0
        '
        'LabelDatum
        '
        Me.LabelDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelDatum.AutoSize = True
        Me.LabelDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDatum.Location = New System.Drawing.Point(10, 141)
        Me.LabelDatum.Name = "LabelDatum"
        Me.LabelDatum.Size = New System.Drawing.Size(119, 15)
        Me.LabelDatum.TabIndex = 2
        Me.LabelDatum.Text = "Konto auflösen zum "
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(258, 164)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 23)
        Me.but_Abbrechen.TabIndex = 14
        Me.but_Abbrechen.Text = "Nein"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(152, 164)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(100, 23)
        Me.but_OK.TabIndex = 13
        Me.but_OK.Text = "Ja"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'Label_Frage
        '
        Me.Label_Frage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_Frage.AutoSize = True
        Me.Label_Frage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Frage.Location = New System.Drawing.Point(10, 169)
        Me.Label_Frage.Name = "Label_Frage"
        Me.Label_Frage.Size = New System.Drawing.Size(100, 15)
        Me.Label_Frage.TabIndex = 15
        Me.Label_Frage.Text = "Konto auflösen? "
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(370, 127)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Form_Vertragsaufloesung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(370, 199)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_Frage)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.LabelDatum)
        Me.Controls.Add(Me.dtp_aufloesungsdatum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Vertragsaufloesung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vertrag / Konto auflösen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtp_aufloesungsdatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDatum As System.Windows.Forms.Label
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents Label_Frage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
