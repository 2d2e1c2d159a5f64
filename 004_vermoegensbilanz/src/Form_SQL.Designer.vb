<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SQL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SQL))
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.txt_SQL = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_senden = New System.Windows.Forms.Button
        Me.txt_Antwort = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.but_AntwortLoeschen = New System.Windows.Forms.Button
        Me.but_SQL_loeschen = New System.Windows.Forms.Button
        Me.but_Guid = New System.Windows.Forms.Button
        Me.com_Tabellen = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(0, 189)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(1012, 333)
        Me.DGV.TabIndex = 3
        '
        'txt_SQL
        '
        Me.txt_SQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_SQL.Location = New System.Drawing.Point(12, 86)
        Me.txt_SQL.Multiline = True
        Me.txt_SQL.Name = "txt_SQL"
        Me.txt_SQL.Size = New System.Drawing.Size(988, 40)
        Me.txt_SQL.TabIndex = 0
        Me.txt_SQL.Text = "SELECT * FROM "
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(988, 44)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "SQL:"
        '
        'but_senden
        '
        Me.but_senden.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_senden.Location = New System.Drawing.Point(342, 62)
        Me.but_senden.Name = "but_senden"
        Me.but_senden.Size = New System.Drawing.Size(151, 23)
        Me.but_senden.TabIndex = 1
        Me.but_senden.Text = "Senden"
        Me.but_senden.UseVisualStyleBackColor = True
        '
        'txt_Antwort
        '
        Me.txt_Antwort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Antwort.Location = New System.Drawing.Point(15, 147)
        Me.txt_Antwort.Multiline = True
        Me.txt_Antwort.Name = "txt_Antwort"
        Me.txt_Antwort.Size = New System.Drawing.Size(925, 26)
        Me.txt_Antwort.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Merken:"
        '
        'but_AntwortLoeschen
        '
        Me.but_AntwortLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_AntwortLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AntwortLoeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_AntwortLoeschen.Location = New System.Drawing.Point(946, 147)
        Me.but_AntwortLoeschen.Name = "but_AntwortLoeschen"
        Me.but_AntwortLoeschen.Size = New System.Drawing.Size(54, 26)
        Me.but_AntwortLoeschen.TabIndex = 7
        Me.but_AntwortLoeschen.UseVisualStyleBackColor = True
        '
        'but_SQL_loeschen
        '
        Me.but_SQL_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_SQL_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SQL_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_SQL_loeschen.Location = New System.Drawing.Point(946, 63)
        Me.but_SQL_loeschen.Name = "but_SQL_loeschen"
        Me.but_SQL_loeschen.Size = New System.Drawing.Size(54, 22)
        Me.but_SQL_loeschen.TabIndex = 8
        Me.but_SQL_loeschen.UseVisualStyleBackColor = True
        '
        'but_Guid
        '
        Me.but_Guid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Guid.Location = New System.Drawing.Point(62, 62)
        Me.but_Guid.Name = "but_Guid"
        Me.but_Guid.Size = New System.Drawing.Size(49, 23)
        Me.but_Guid.TabIndex = 9
        Me.but_Guid.Text = "Guid"
        Me.but_Guid.UseVisualStyleBackColor = True
        '
        'com_Tabellen
        '
        Me.com_Tabellen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Tabellen.FormattingEnabled = True
        Me.com_Tabellen.Location = New System.Drawing.Point(127, 62)
        Me.com_Tabellen.Name = "com_Tabellen"
        Me.com_Tabellen.Size = New System.Drawing.Size(170, 23)
        Me.com_Tabellen.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(297, 62)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "v"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form_SQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 522)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.com_Tabellen)
        Me.Controls.Add(Me.but_Guid)
        Me.Controls.Add(Me.but_SQL_loeschen)
        Me.Controls.Add(Me.but_AntwortLoeschen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Antwort)
        Me.Controls.Add(Me.but_senden)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_SQL)
        Me.Controls.Add(Me.DGV)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "Form_SQL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SQL"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents txt_SQL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_senden As System.Windows.Forms.Button
    Friend WithEvents txt_Antwort As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents but_AntwortLoeschen As System.Windows.Forms.Button
    Friend WithEvents but_SQL_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Guid As System.Windows.Forms.Button
    Friend WithEvents com_Tabellen As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
