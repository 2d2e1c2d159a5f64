<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Freistellungsauftrag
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
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_Details = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtdGueltigAb = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtdGueltigBis = New System.Windows.Forms.TextBox
        Me.lbl_Vertragsende = New System.Windows.Forms.Label
        Me.txtdErteiltAm = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtwFreistellungsbetrag = New System.Windows.Forms.TextBox
        Me.but_Freistellungsbedarf_ermitteln = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackColor = System.Drawing.SystemColors.Control
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.Location = New System.Drawing.Point(387, 51)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(78, 21)
        Me.but_WahlNeu.TabIndex = 2
        Me.but_WahlNeu.TabStop = False
        Me.but_WahlNeu.Text = "wahl  |  neu"
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(148, 51)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(233, 21)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.SystemColors.Control
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Location = New System.Drawing.Point(471, 51)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(64, 21)
        Me.but_Details.TabIndex = 3
        Me.but_Details.TabStop = False
        Me.but_Details.Text = "Details"
        Me.but_Details.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "Auftrag an"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(148, 19)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(233, 23)
        Me.comiVertragseigner.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(12, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 23)
        Me.Label21.TabIndex = 124
        Me.Label21.Text = "Auftrag von"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdGueltigAb
        '
        Me.txtdGueltigAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdGueltigAb.Location = New System.Drawing.Point(148, 149)
        Me.txtdGueltigAb.Name = "txtdGueltigAb"
        Me.txtdGueltigAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdGueltigAb.TabIndex = 6
        Me.txtdGueltigAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(12, 148)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 23)
        Me.Label19.TabIndex = 130
        Me.Label19.Text = "gültig ab"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdGueltigBis
        '
        Me.txtdGueltigBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdGueltigBis.Location = New System.Drawing.Point(148, 176)
        Me.txtdGueltigBis.Name = "txtdGueltigBis"
        Me.txtdGueltigBis.Size = New System.Drawing.Size(100, 21)
        Me.txtdGueltigBis.TabIndex = 7
        Me.txtdGueltigBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Vertragsende
        '
        Me.lbl_Vertragsende.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Vertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragsende.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Vertragsende.Location = New System.Drawing.Point(12, 175)
        Me.lbl_Vertragsende.Name = "lbl_Vertragsende"
        Me.lbl_Vertragsende.Size = New System.Drawing.Size(128, 23)
        Me.lbl_Vertragsende.TabIndex = 129
        Me.lbl_Vertragsende.Text = "gültig bis"
        Me.lbl_Vertragsende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdErteiltAm
        '
        Me.txtdErteiltAm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdErteiltAm.Location = New System.Drawing.Point(148, 110)
        Me.txtdErteiltAm.Name = "txtdErteiltAm"
        Me.txtdErteiltAm.Size = New System.Drawing.Size(100, 21)
        Me.txtdErteiltAm.TabIndex = 4
        Me.txtdErteiltAm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(12, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 23)
        Me.Label13.TabIndex = 128
        Me.Label13.Text = "erteilt / geändert am"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(278, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 20)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "Betrag"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwFreistellungsbetrag
        '
        Me.txtwFreistellungsbetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwFreistellungsbetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwFreistellungsbetrag.Location = New System.Drawing.Point(329, 110)
        Me.txtwFreistellungsbetrag.Name = "txtwFreistellungsbetrag"
        Me.txtwFreistellungsbetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwFreistellungsbetrag.TabIndex = 5
        Me.txtwFreistellungsbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_Freistellungsbedarf_ermitteln
        '
        Me.but_Freistellungsbedarf_ermitteln.BackColor = System.Drawing.SystemColors.Control
        Me.but_Freistellungsbedarf_ermitteln.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Freistellungsbedarf_ermitteln.Location = New System.Drawing.Point(235, 218)
        Me.but_Freistellungsbedarf_ermitteln.Name = "but_Freistellungsbedarf_ermitteln"
        Me.but_Freistellungsbedarf_ermitteln.Size = New System.Drawing.Size(88, 21)
        Me.but_Freistellungsbedarf_ermitteln.TabIndex = 8
        Me.but_Freistellungsbedarf_ermitteln.TabStop = False
        Me.but_Freistellungsbedarf_ermitteln.Text = "ermitteln"
        Me.but_Freistellungsbedarf_ermitteln.UseVisualStyleBackColor = True
        Me.but_Freistellungsbedarf_ermitteln.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 23)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "Voraussichtlichen Freistellungsbedarf"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.BackColor = System.Drawing.SystemColors.Control
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(374, 306)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 21)
        Me.but_OK.TabIndex = 9
        Me.but_OK.TabStop = False
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.BackColor = System.Drawing.SystemColors.Control
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(460, 306)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(80, 21)
        Me.but_Abbrechen.TabIndex = 10
        Me.but_Abbrechen.TabStop = False
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(148, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(255, 19)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "Bank, Sparkasse, Lebensvers., Bausparkasse, ..."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(235, 305)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(133, 23)
        Me.lbl_LoeschFrage.TabIndex = 210
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_loeschen.Location = New System.Drawing.Point(12, 305)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(80, 23)
        Me.but_loeschen.TabIndex = 212
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(0, 295)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(553, 2)
        Me.Label7.TabIndex = 214
        Me.Label7.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(432, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 20)
        Me.Label6.TabIndex = 215
        Me.Label6.Text = "€"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(329, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 23)
        Me.Label8.TabIndex = 216
        Me.Label8.Text = "(geht noch nicht)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        '
        'Form_Freistellungsauftrag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 337)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Freistellungsbedarf_ermitteln)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtwFreistellungsbetrag)
        Me.Controls.Add(Me.txtdGueltigAb)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtdGueltigBis)
        Me.Controls.Add(Me.lbl_Vertragsende)
        Me.Controls.Add(Me.txtdErteiltAm)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.comiVertragseigner)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.but_WahlNeu)
        Me.Controls.Add(Me.lbl_Vertragspartner)
        Me.Controls.Add(Me.but_Details)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form_Freistellungsauftrag"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Freistellungsauftrag"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtdGueltigAb As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtdGueltigBis As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Vertragsende As System.Windows.Forms.Label
    Friend WithEvents txtdErteiltAm As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtwFreistellungsbetrag As System.Windows.Forms.TextBox
    Friend WithEvents but_Freistellungsbedarf_ermitteln As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
