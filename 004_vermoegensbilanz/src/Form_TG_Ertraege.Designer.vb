<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_TG_Ertraege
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_Loeschfrage = New System.Windows.Forms.Label
        Me.LabelBetrag = New System.Windows.Forms.Label
        Me.txtwBrutto = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtdDatum = New System.Windows.Forms.TextBox
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.txtwBetragNetto = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.txt4WKurs = New System.Windows.Forms.TextBox
        Me.txtpQuellensteuer = New System.Windows.Forms.TextBox
        Me.Lbl_Whrg = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblweBrutto = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_Loeschfrage
        '
        Me.lbl_Loeschfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Loeschfrage.AutoSize = True
        Me.lbl_Loeschfrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Loeschfrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Loeschfrage.Location = New System.Drawing.Point(8, 197)
        Me.lbl_Loeschfrage.Name = "lbl_Loeschfrage"
        Me.lbl_Loeschfrage.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Loeschfrage.TabIndex = 567
        Me.lbl_Loeschfrage.Text = "wirklich löschen?"
        Me.lbl_Loeschfrage.Visible = False
        '
        'LabelBetrag
        '
        Me.LabelBetrag.BackColor = System.Drawing.Color.Transparent
        Me.LabelBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelBetrag.Location = New System.Drawing.Point(12, 36)
        Me.LabelBetrag.Name = "LabelBetrag"
        Me.LabelBetrag.Size = New System.Drawing.Size(99, 21)
        Me.LabelBetrag.TabIndex = 566
        Me.LabelBetrag.Text = "Ertrag  Brutto"
        Me.LabelBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwBrutto
        '
        Me.txtwBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBrutto.Location = New System.Drawing.Point(117, 36)
        Me.txtwBrutto.Name = "txtwBrutto"
        Me.txtwBrutto.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem13.Text = "Zinsertrag Brutto"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Zinsertrag VOR Abzug von ZAST, Abgeltungssteuer, Kirchensteuer, Solidaritätszusc" & _
            "hlag."
        SuperToolTip1.Items.Add(ToolTipTitleItem13)
        SuperToolTip1.Items.Add(ToolTipItem16)
        Me.ToolTipController1.SetSuperTip(Me.txtwBrutto, SuperToolTip1)
        Me.txtwBrutto.TabIndex = 1
        Me.txtwBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 21)
        Me.Label6.TabIndex = 563
        Me.Label6.Text = "Datum"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdDatum
        '
        Me.txtdDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdDatum.Location = New System.Drawing.Point(117, 9)
        Me.txtdDatum.Name = "txtdDatum"
        Me.txtdDatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdDatum.TabIndex = 0
        Me.txtdDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(130, 192)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(80, 23)
        Me.but_ok.TabIndex = 6
        Me.but_ok.Text = "&OK"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(216, 192)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(80, 23)
        Me.but_abbrechen.TabIndex = 7
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'txtwBetragNetto
        '
        Me.txtwBetragNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetragNetto.Location = New System.Drawing.Point(118, 148)
        Me.txtwBetragNetto.Name = "txtwBetragNetto"
        Me.txtwBetragNetto.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem14.Text = "Zinsertrag Netto"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Zinsertrag NACH Abzug von ZAST, Abgeltungssteuer, Kirchensteuer, Solidaritätszusc" & _
            "hlag. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Betrag, den die Bank auf Ihr Konto gutschreibt."
        SuperToolTip2.Items.Add(ToolTipTitleItem14)
        SuperToolTip2.Items.Add(ToolTipItem17)
        Me.ToolTipController1.SetSuperTip(Me.txtwBetragNetto, SuperToolTip2)
        Me.txtwBetragNetto.TabIndex = 5
        Me.txtwBetragNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 21)
        Me.Label1.TabIndex = 566
        Me.Label1.Text = "Ertrag  Netto"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTipController1
        '
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.LeftBottom
        '
        'txt4WKurs
        '
        Me.txt4WKurs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4WKurs.Location = New System.Drawing.Point(117, 63)
        Me.txt4WKurs.Name = "txt4WKurs"
        Me.txt4WKurs.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem6.Text = "Zinsertrag Brutto"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Zinsertrag VOR Abzug von ZAST, Abgeltungssteuer, Kirchensteuer, Solidaritätszusc" & _
            "hlag."
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        SuperToolTip3.Items.Add(ToolTipItem9)
        Me.ToolTipController1.SetSuperTip(Me.txt4WKurs, SuperToolTip3)
        Me.txt4WKurs.TabIndex = 2
        Me.txt4WKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt4WKurs.Visible = False
        '
        'txtpQuellensteuer
        '
        Me.txtpQuellensteuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpQuellensteuer.Location = New System.Drawing.Point(117, 111)
        Me.txtpQuellensteuer.Name = "txtpQuellensteuer"
        Me.txtpQuellensteuer.Size = New System.Drawing.Size(100, 21)
        ToolTipTitleItem7.Text = "Zinsertrag Netto"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Zinsertrag NACH Abzug von ZAST, Abgeltungssteuer, Kirchensteuer, Solidaritätszusc" & _
            "hlag. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Betrag, den die Bank auf Ihr Konto gutschreibt."
        SuperToolTip4.Items.Add(ToolTipTitleItem7)
        SuperToolTip4.Items.Add(ToolTipItem10)
        Me.ToolTipController1.SetSuperTip(Me.txtpQuellensteuer, SuperToolTip4)
        Me.txtpQuellensteuer.TabIndex = 4
        Me.txtpQuellensteuer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Whrg
        '
        Me.Lbl_Whrg.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Whrg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Whrg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Whrg.Location = New System.Drawing.Point(219, 36)
        Me.Lbl_Whrg.Name = "Lbl_Whrg"
        Me.Lbl_Whrg.Size = New System.Drawing.Size(41, 21)
        Me.Lbl_Whrg.TabIndex = 569
        Me.Lbl_Whrg.Text = "EUR"
        Me.Lbl_Whrg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 21)
        Me.Label3.TabIndex = 571
        Me.Label3.Text = "Währungskurs"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'LblweBrutto
        '
        Me.LblweBrutto.BackColor = System.Drawing.Color.Transparent
        Me.LblweBrutto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblweBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblweBrutto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblweBrutto.Location = New System.Drawing.Point(118, 87)
        Me.LblweBrutto.Name = "LblweBrutto"
        Me.LblweBrutto.Size = New System.Drawing.Size(99, 21)
        Me.LblweBrutto.TabIndex = 3
        Me.LblweBrutto.Text = "0,00"
        Me.LblweBrutto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblweBrutto.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 21)
        Me.Label4.TabIndex = 573
        Me.Label4.Text = "Ertrag Brutto"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(219, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 21)
        Me.Label5.TabIndex = 574
        Me.Label5.Text = "€"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 21)
        Me.Label7.TabIndex = 576
        Me.Label7.Text = "Quellensteuer %"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(219, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 21)
        Me.Label2.TabIndex = 577
        Me.Label2.Text = "EUR"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_TG_Ertraege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 227)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtpQuellensteuer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblweBrutto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt4WKurs)
        Me.Controls.Add(Me.Lbl_Whrg)
        Me.Controls.Add(Me.lbl_Loeschfrage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelBetrag)
        Me.Controls.Add(Me.txtwBetragNetto)
        Me.Controls.Add(Me.txtwBrutto)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtdDatum)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_TG_Ertraege"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form_TG_Ertraege"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_Loeschfrage As System.Windows.Forms.Label
    Friend WithEvents LabelBetrag As System.Windows.Forms.Label
    Friend WithEvents txtwBrutto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtdDatum As System.Windows.Forms.TextBox
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents txtwBetragNetto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents Lbl_Whrg As System.Windows.Forms.Label
    Friend WithEvents txt4WKurs As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblweBrutto As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtpQuellensteuer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
