<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Zinssatzaenderung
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtpBetrag = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtdDatum = New System.Windows.Forms.TextBox
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.RaB_Anpassung = New System.Windows.Forms.RadioButton
        Me.RaB_NichtAnpassen = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtdDatumBis = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtwAnnuitaet = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 15)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "neuer Zinssatz   % pro Jahr"
        '
        'txtpBetrag
        '
        Me.txtpBetrag.Location = New System.Drawing.Point(183, 43)
        Me.txtpBetrag.Name = "txtpBetrag"
        Me.txtpBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtpBetrag.TabIndex = 1
        Me.txtpBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "ab Datum"
        '
        'txtdDatum
        '
        Me.txtdDatum.Location = New System.Drawing.Point(183, 17)
        Me.txtdDatum.Name = "txtdDatum"
        Me.txtdDatum.Size = New System.Drawing.Size(100, 20)
        Me.txtdDatum.TabIndex = 0
        Me.txtdDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(220, 252)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 6
        Me.but_Abbrechen.Text = "&Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(139, 252)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 5
        Me.but_OK.Text = "&OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'RaB_Anpassung
        '
        Me.RaB_Anpassung.AutoSize = True
        Me.RaB_Anpassung.Checked = True
        Me.RaB_Anpassung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_Anpassung.Location = New System.Drawing.Point(31, 142)
        Me.RaB_Anpassung.Name = "RaB_Anpassung"
        Me.RaB_Anpassung.Size = New System.Drawing.Size(218, 19)
        Me.RaB_Anpassung.TabIndex = 3
        Me.RaB_Anpassung.TabStop = True
        Me.RaB_Anpassung.Text = "Annuität wird angepasst (Standard)"
        Me.RaB_Anpassung.UseVisualStyleBackColor = True
        '
        'RaB_NichtAnpassen
        '
        Me.RaB_NichtAnpassen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_NichtAnpassen.Location = New System.Drawing.Point(31, 200)
        Me.RaB_NichtAnpassen.Name = "RaB_NichtAnpassen"
        Me.RaB_NichtAnpassen.Size = New System.Drawing.Size(186, 36)
        Me.RaB_NichtAnpassen.TabIndex = 4
        Me.RaB_NichtAnpassen.Text = "Annuität bleibt unverändert (entspr. Laufzeitveränderung)"
        Me.RaB_NichtAnpassen.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 15)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Zins fest bis"
        '
        'txtdDatumBis
        '
        Me.txtdDatumBis.Location = New System.Drawing.Point(183, 69)
        Me.txtdDatumBis.Name = "txtdDatumBis"
        Me.txtdDatumBis.Size = New System.Drawing.Size(100, 20)
        Me.txtdDatumBis.TabIndex = 2
        Me.txtdDatumBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(86, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 15)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "(leer = variabel)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(53, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 15)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Neue Rate / Annuität"
        '
        'txtwAnnuitaet
        '
        Me.txtwAnnuitaet.Location = New System.Drawing.Point(183, 165)
        Me.txtwAnnuitaet.Name = "txtwAnnuitaet"
        Me.txtwAnnuitaet.Size = New System.Drawing.Size(100, 20)
        Me.txtwAnnuitaet.TabIndex = 64
        Me.txtwAnnuitaet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 15)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Nur bei Annuitätendarlehen"
        '
        'Form_Zinssatzaenderung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 287)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtwAnnuitaet)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtdDatumBis)
        Me.Controls.Add(Me.RaB_NichtAnpassen)
        Me.Controls.Add(Me.RaB_Anpassung)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtpBetrag)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdDatum)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Zinssatzaenderung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Zinssatzaenderung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtpBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdDatum As System.Windows.Forms.TextBox
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents RaB_Anpassung As System.Windows.Forms.RadioButton
    Friend WithEvents RaB_NichtAnpassen As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtdDatumBis As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtwAnnuitaet As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
