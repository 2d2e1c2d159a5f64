<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_WahlListe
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
        Me.LiV = New System.Windows.Forms.ListView()
        Me.PanelUnten = New System.Windows.Forms.Panel()
        Me.but_ok = New System.Windows.Forms.Button()
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.PanelUnten.SuspendLayout()
        Me.SuspendLayout()
        '
        'LiV
        '
        Me.LiV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV.FullRowSelect = True
        Me.LiV.GridLines = True
        Me.LiV.Location = New System.Drawing.Point(0, 0)
        Me.LiV.MultiSelect = False
        Me.LiV.Name = "LiV"
        Me.LiV.ShowItemToolTips = True
        Me.LiV.Size = New System.Drawing.Size(472, 420)
        Me.LiV.TabIndex = 0
        Me.LiV.UseCompatibleStateImageBehavior = False
        Me.LiV.View = System.Windows.Forms.View.Details
        '
        'PanelUnten
        '
        Me.PanelUnten.Controls.Add(Me.but_ok)
        Me.PanelUnten.Controls.Add(Me.but_Abbrechen)
        Me.PanelUnten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelUnten.Location = New System.Drawing.Point(0, 420)
        Me.PanelUnten.Name = "PanelUnten"
        Me.PanelUnten.Size = New System.Drawing.Size(472, 34)
        Me.PanelUnten.TabIndex = 1
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.Location = New System.Drawing.Point(310, 6)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 0
        Me.but_ok.Text = "OK"
        Me.but_ok.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(391, 6)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 0
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_WahlListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 454)
        Me.Controls.Add(Me.LiV)
        Me.Controls.Add(Me.PanelUnten)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Form_WahlListe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Liste"
        Me.PanelUnten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LiV As System.Windows.Forms.ListView
    Friend WithEvents PanelUnten As System.Windows.Forms.Panel
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
End Class
