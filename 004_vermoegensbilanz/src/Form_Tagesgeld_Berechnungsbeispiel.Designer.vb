<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Tagesgeld_Berechnungsbeispiel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Tagesgeld_Berechnungsbeispiel))
        Me.but_schliessen = New System.Windows.Forms.Button()
        Me.but_uebernehmen = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_Berechnung = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtpZinssatz = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblwAnlagebetrag = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblwGesamtzins = New System.Windows.Forms.Label()
        Me.lblwEndguthaben = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdAnlageBis = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPageZPChart = New System.Windows.Forms.TabPage()
        Me.PanelDiaZP = New System.Windows.Forms.Panel()
        Me.but_Berechnen = New System.Windows.Forms.Button()
        Me.DTP_Anlagedatum = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComiIntervall = New System.Windows.Forms.ComboBox()
        Me.DTP_faellig = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.but_InfoZinsfälligkeit = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtiAnlagedauer = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtwAnlagebetrag = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPageInformationen = New System.Windows.Forms.TabPage()
        Me.lbl_Uebs = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Berechnung.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageZPChart.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(930, 671)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(75, 23)
        Me.but_schliessen.TabIndex = 1
        Me.but_schliessen.Text = "&Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'but_uebernehmen
        '
        Me.but_uebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_uebernehmen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_uebernehmen.Location = New System.Drawing.Point(739, 671)
        Me.but_uebernehmen.Name = "but_uebernehmen"
        Me.but_uebernehmen.Size = New System.Drawing.Size(185, 23)
        Me.but_uebernehmen.TabIndex = 0
        Me.but_uebernehmen.Text = "Schließen und Daten übernehmen"
        Me.but_uebernehmen.UseVisualStyleBackColor = True
        Me.but_uebernehmen.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Berechnung)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 21)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1010, 625)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage_Berechnung
        '
        Me.TabPage_Berechnung.AutoScroll = True
        Me.TabPage_Berechnung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Berechnung.Controls.Add(Me.Label5)
        Me.TabPage_Berechnung.Controls.Add(Me.TxtpZinssatz)
        Me.TabPage_Berechnung.Controls.Add(Me.Panel1)
        Me.TabPage_Berechnung.Controls.Add(Me.Label2)
        Me.TabPage_Berechnung.Controls.Add(Me.Label4)
        Me.TabPage_Berechnung.Controls.Add(Me.txtdAnlageBis)
        Me.TabPage_Berechnung.Controls.Add(Me.Label3)
        Me.TabPage_Berechnung.Controls.Add(Me.TabControl2)
        Me.TabPage_Berechnung.Controls.Add(Me.but_Berechnen)
        Me.TabPage_Berechnung.Controls.Add(Me.DTP_Anlagedatum)
        Me.TabPage_Berechnung.Controls.Add(Me.Label25)
        Me.TabPage_Berechnung.Controls.Add(Me.Label29)
        Me.TabPage_Berechnung.Controls.Add(Me.ComiIntervall)
        Me.TabPage_Berechnung.Controls.Add(Me.DTP_faellig)
        Me.TabPage_Berechnung.Controls.Add(Me.Label30)
        Me.TabPage_Berechnung.Controls.Add(Me.Label36)
        Me.TabPage_Berechnung.Controls.Add(Me.but_InfoZinsfälligkeit)
        Me.TabPage_Berechnung.Controls.Add(Me.Label22)
        Me.TabPage_Berechnung.Controls.Add(Me.TxtiAnlagedauer)
        Me.TabPage_Berechnung.Controls.Add(Me.Label20)
        Me.TabPage_Berechnung.Controls.Add(Me.txtwAnlagebetrag)
        Me.TabPage_Berechnung.Controls.Add(Me.Label14)
        Me.TabPage_Berechnung.Controls.Add(Me.Label7)
        Me.TabPage_Berechnung.Controls.Add(Me.Label6)
        Me.TabPage_Berechnung.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Berechnung.Name = "TabPage_Berechnung"
        Me.TabPage_Berechnung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Berechnung.Size = New System.Drawing.Size(1002, 596)
        Me.TabPage_Berechnung.TabIndex = 0
        Me.TabPage_Berechnung.Text = " Berechnung "
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(261, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 23)
        Me.Label5.TabIndex = 232
        Me.Label5.Text = "(Datum)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtpZinssatz
        '
        Me.TxtpZinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpZinssatz.Location = New System.Drawing.Point(138, 177)
        Me.TxtpZinssatz.Name = "TxtpZinssatz"
        Me.TxtpZinssatz.Size = New System.Drawing.Size(120, 21)
        Me.TxtpZinssatz.TabIndex = 4
        Me.TxtpZinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblwAnlagebetrag)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lblwGesamtzins)
        Me.Panel1.Controls.Add(Me.lblwEndguthaben)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(20, 325)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 221)
        Me.Panel1.TabIndex = 1
        '
        'lblwAnlagebetrag
        '
        Me.lblwAnlagebetrag.BackColor = System.Drawing.Color.Honeydew
        Me.lblwAnlagebetrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwAnlagebetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwAnlagebetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwAnlagebetrag.Location = New System.Drawing.Point(140, 64)
        Me.lblwAnlagebetrag.Name = "lblwAnlagebetrag"
        Me.lblwAnlagebetrag.Size = New System.Drawing.Size(119, 23)
        Me.lblwAnlagebetrag.TabIndex = 235
        Me.lblwAnlagebetrag.Text = "0,00"
        Me.lblwAnlagebetrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(19, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 23)
        Me.Label9.TabIndex = 234
        Me.Label9.Text = "Anlagebetrag"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwGesamtzins
        '
        Me.lblwGesamtzins.BackColor = System.Drawing.Color.Honeydew
        Me.lblwGesamtzins.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwGesamtzins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwGesamtzins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwGesamtzins.Location = New System.Drawing.Point(140, 101)
        Me.lblwGesamtzins.Name = "lblwGesamtzins"
        Me.lblwGesamtzins.Size = New System.Drawing.Size(119, 23)
        Me.lblwGesamtzins.TabIndex = 232
        Me.lblwGesamtzins.Text = "0,00"
        Me.lblwGesamtzins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblwEndguthaben
        '
        Me.lblwEndguthaben.BackColor = System.Drawing.Color.Honeydew
        Me.lblwEndguthaben.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwEndguthaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwEndguthaben.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwEndguthaben.Location = New System.Drawing.Point(140, 139)
        Me.lblwEndguthaben.Name = "lblwEndguthaben"
        Me.lblwEndguthaben.Size = New System.Drawing.Size(119, 23)
        Me.lblwEndguthaben.TabIndex = 233
        Me.lblwEndguthaben.Text = "0,00"
        Me.lblwEndguthaben.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(19, 101)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(128, 23)
        Me.Label37.TabIndex = 214
        Me.Label37.Text = "Zinsertrag"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(19, 139)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 23)
        Me.Label39.TabIndex = 219
        Me.Label39.Text = "Endguthaben"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 21)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "Ergebnis"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(9, 561)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(983, 28)
        Me.Label2.TabIndex = 231
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(261, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 23)
        Me.Label4.TabIndex = 229
        Me.Label4.Text = "Monate"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdAnlageBis
        '
        Me.txtdAnlageBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdAnlageBis.Location = New System.Drawing.Point(138, 136)
        Me.txtdAnlageBis.Name = "txtdAnlageBis"
        Me.txtdAnlageBis.Size = New System.Drawing.Size(120, 21)
        Me.txtdAnlageBis.TabIndex = 3
        Me.txtdAnlageBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 227
        Me.Label3.Text = "Anlage bis"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPageZPChart)
        Me.TabControl2.HotTrack = True
        Me.TabControl2.ItemSize = New System.Drawing.Size(200, 20)
        Me.TabControl2.Location = New System.Drawing.Point(332, 14)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(667, 536)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 10
        '
        'TabPageZPChart
        '
        Me.TabPageZPChart.Controls.Add(Me.PanelDiaZP)
        Me.TabPageZPChart.Location = New System.Drawing.Point(4, 24)
        Me.TabPageZPChart.Name = "TabPageZPChart"
        Me.TabPageZPChart.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZPChart.Size = New System.Drawing.Size(659, 508)
        Me.TabPageZPChart.TabIndex = 0
        Me.TabPageZPChart.Text = "Diagramm / Zahlungsplan"
        Me.TabPageZPChart.UseVisualStyleBackColor = True
        '
        'PanelDiaZP
        '
        Me.PanelDiaZP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDiaZP.Location = New System.Drawing.Point(3, 3)
        Me.PanelDiaZP.Name = "PanelDiaZP"
        Me.PanelDiaZP.Size = New System.Drawing.Size(653, 502)
        Me.PanelDiaZP.TabIndex = 1
        '
        'but_Berechnen
        '
        Me.but_Berechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Berechnen.Location = New System.Drawing.Point(20, 287)
        Me.but_Berechnen.Name = "but_Berechnen"
        Me.but_Berechnen.Size = New System.Drawing.Size(297, 32)
        Me.but_Berechnen.TabIndex = 7
        Me.but_Berechnen.Text = "berechnen"
        Me.but_Berechnen.UseVisualStyleBackColor = True
        '
        'DTP_Anlagedatum
        '
        Me.DTP_Anlagedatum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DTP_Anlagedatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Anlagedatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Anlagedatum.Location = New System.Drawing.Point(138, 72)
        Me.DTP_Anlagedatum.Name = "DTP_Anlagedatum"
        Me.DTP_Anlagedatum.Size = New System.Drawing.Size(120, 21)
        Me.DTP_Anlagedatum.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(256, 177)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 23)
        Me.Label25.TabIndex = 215
        Me.Label25.Text = " % pro Jahr"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(17, 176)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 23)
        Me.Label29.TabIndex = 216
        Me.Label29.Text = "Zinssatz Guthaben"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiIntervall
        '
        Me.ComiIntervall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiIntervall.Items.AddRange(New Object() {"jährlich", "vierteljährlich", "halbjährlich", "monatlich"})
        Me.ComiIntervall.Location = New System.Drawing.Point(138, 204)
        Me.ComiIntervall.Name = "ComiIntervall"
        Me.ComiIntervall.Size = New System.Drawing.Size(120, 23)
        Me.ComiIntervall.TabIndex = 5
        '
        'DTP_faellig
        '
        Me.DTP_faellig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DTP_faellig.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_faellig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_faellig.Location = New System.Drawing.Point(138, 233)
        Me.DTP_faellig.Name = "DTP_faellig"
        Me.DTP_faellig.Size = New System.Drawing.Size(120, 21)
        Me.DTP_faellig.TabIndex = 6
        Me.DTP_faellig.Value = New Date(2006, 12, 30, 0, 0, 0, 0)
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(17, 203)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 23)
        Me.Label30.TabIndex = 213
        Me.Label30.Text = "Zinsintervall"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(17, 233)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 23)
        Me.Label36.TabIndex = 217
        Me.Label36.Text = "ein Zinsfälligkeitsdatum"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoZinsfälligkeit
        '
        Me.but_InfoZinsfälligkeit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoZinsfälligkeit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoZinsfälligkeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoZinsfälligkeit.Location = New System.Drawing.Point(264, 233)
        Me.but_InfoZinsfälligkeit.Name = "but_InfoZinsfälligkeit"
        Me.but_InfoZinsfälligkeit.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoZinsfälligkeit.TabIndex = 211
        Me.but_InfoZinsfälligkeit.Text = "i"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(17, 75)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 15)
        Me.Label22.TabIndex = 207
        Me.Label22.Text = "Anlagedatum"
        '
        'TxtiAnlagedauer
        '
        Me.TxtiAnlagedauer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtiAnlagedauer.Location = New System.Drawing.Point(138, 98)
        Me.TxtiAnlagedauer.Name = "TxtiAnlagedauer"
        Me.TxtiAnlagedauer.Size = New System.Drawing.Size(120, 21)
        Me.TxtiAnlagedauer.TabIndex = 2
        Me.TxtiAnlagedauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 15)
        Me.Label20.TabIndex = 205
        Me.Label20.Text = "Anlagedauer"
        '
        'txtwAnlagebetrag
        '
        Me.txtwAnlagebetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwAnlagebetrag.Location = New System.Drawing.Point(138, 45)
        Me.txtwAnlagebetrag.Name = "txtwAnlagebetrag"
        Me.txtwAnlagebetrag.Size = New System.Drawing.Size(120, 21)
        Me.txtwAnlagebetrag.TabIndex = 0
        Me.txtwAnlagebetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(17, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 15)
        Me.Label14.TabIndex = 203
        Me.Label14.Text = "Anlagebetrag"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 21)
        Me.Label7.TabIndex = 202
        Me.Label7.Text = "Berechnung"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(35, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 23)
        Me.Label6.TabIndex = 230
        Me.Label6.Text = "oder"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 25)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(1002, 596)
        Me.TabPageInformationen.TabIndex = 2
        Me.TabPageInformationen.Text = "@ Produktmerkmale "
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(1012, 30)
        Me.lbl_Uebs.TabIndex = 0
        Me.lbl_Uebs.Text = " Tagesgeld"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_Tagesgeld_Berechnungsbeispiel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 706)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.but_uebernehmen)
        Me.MinimumSize = New System.Drawing.Size(1020, 740)
        Me.Name = "Form_Tagesgeld_Berechnungsbeispiel"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Berechnungsbeispiel"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Berechnung.ResumeLayout(False)
        Me.TabPage_Berechnung.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageZPChart.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents but_uebernehmen As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Berechnung As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents but_Berechnen As System.Windows.Forms.Button
    Friend WithEvents DTP_Anlagedatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComiIntervall As System.Windows.Forms.ComboBox
    Friend WithEvents TxtpZinssatz As System.Windows.Forms.TextBox
    Friend WithEvents DTP_faellig As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents but_InfoZinsfälligkeit As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtiAnlagedauer As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtwAnlagebetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageZPChart As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtdAnlageBis As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblwEndguthaben As System.Windows.Forms.Label
    Friend WithEvents lblwGesamtzins As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblwAnlagebetrag As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PanelDiaZP As System.Windows.Forms.Panel
End Class
