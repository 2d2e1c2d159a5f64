<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Gehalt
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Gehalt))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("asdfasdf")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("asdfsadfasf")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("fdasdfsadf")
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageVertrag = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl_Vertragsende = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Vertragskategorie = New System.Windows.Forms.Label
        Me.lbl_VArt = New System.Windows.Forms.Label
        Me.but_VP_loeschen = New System.Windows.Forms.Button
        Me.txtsVBezeichnung = New System.Windows.Forms.TextBox
        Me.lbl_VtrgUebs = New System.Windows.Forms.Label
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.txtdVertragsende = New System.Windows.Forms.TextBox
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox
        Me.comiVKat = New System.Windows.Forms.ComboBox
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.but_Details = New System.Windows.Forms.Button
        Me.TabPage_EinAus = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtwBrutto = New System.Windows.Forms.TextBox
        Me.TabPageAbzuege = New System.Windows.Forms.TabPage
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.But_Hilfe = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.but_Aenderungsmodus = New System.Windows.Forms.Button
        Me.com_KueMoeglZum = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtdKuendFruehestens = New System.Windows.Forms.TextBox
        Me.txtlKuendigungsfristMon = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtdgekuendigtZum = New System.Windows.Forms.TextBox
        Me.txtdgekuendigtAm = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.but_KuendRechnen = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPageVertrag.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_EinAus.SuspendLayout()
        Me.TabPageAbzuege.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(798, 30)
        Me.lbl_Uebs.TabIndex = 212
        Me.lbl_Uebs.Text = " Vertrag mit Einnahmen / Ausgabe"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageVertrag)
        Me.TabControl1.Controls.Add(Me.TabPage_EinAus)
        Me.TabControl1.Controls.Add(Me.TabPageAbzuege)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.ItemSize = New System.Drawing.Size(130, 22)
        Me.TabControl1.Location = New System.Drawing.Point(0, 39)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(798, 466)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 213
        Me.TabControl1.TabStop = False
        '
        'TabPageVertrag
        '
        Me.TabPageVertrag.BackColor = System.Drawing.Color.Transparent
        Me.TabPageVertrag.Controls.Add(Me.Label12)
        Me.TabPageVertrag.Controls.Add(Me.Label26)
        Me.TabPageVertrag.Controls.Add(Me.Label21)
        Me.TabPageVertrag.Controls.Add(Me.lbl_Vertragsende)
        Me.TabPageVertrag.Controls.Add(Me.Label13)
        Me.TabPageVertrag.Controls.Add(Me.Label11)
        Me.TabPageVertrag.Controls.Add(Me.Label6)
        Me.TabPageVertrag.Controls.Add(Me.Label1)
        Me.TabPageVertrag.Controls.Add(Me.lbl_Vertragskategorie)
        Me.TabPageVertrag.Controls.Add(Me.lbl_VArt)
        Me.TabPageVertrag.Controls.Add(Me.but_VP_loeschen)
        Me.TabPageVertrag.Controls.Add(Me.txtsVBezeichnung)
        Me.TabPageVertrag.Controls.Add(Me.lbl_VtrgUebs)
        Me.TabPageVertrag.Controls.Add(Me.lbl_Vertragspartner)
        Me.TabPageVertrag.Controls.Add(Me.txt_Memo)
        Me.TabPageVertrag.Controls.Add(Me.comiVertragseigner)
        Me.TabPageVertrag.Controls.Add(Me.txtdVertragsende)
        Me.TabPageVertrag.Controls.Add(Me.txtdVertragsbeginn)
        Me.TabPageVertrag.Controls.Add(Me.comiVKat)
        Me.TabPageVertrag.Controls.Add(Me.txt_Vertragsnummer)
        Me.TabPageVertrag.Controls.Add(Me.Label25)
        Me.TabPageVertrag.Controls.Add(Me.PictureBox1)
        Me.TabPageVertrag.Controls.Add(Me.but_WahlNeu)
        Me.TabPageVertrag.Controls.Add(Me.but_Details)
        Me.TabPageVertrag.ImageIndex = 1
        Me.TabPageVertrag.Location = New System.Drawing.Point(4, 26)
        Me.TabPageVertrag.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageVertrag.Name = "TabPageVertrag"
        Me.TabPageVertrag.Size = New System.Drawing.Size(790, 436)
        Me.TabPageVertrag.TabIndex = 1
        Me.TabPageVertrag.Text = "Arbeitsvertrag"
        Me.TabPageVertrag.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 23)
        Me.Label12.TabIndex = 119
        Me.Label12.Text = "Vertragsart"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(16, 172)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(130, 23)
        Me.Label26.TabIndex = 118
        Me.Label26.Text = "Ihre Vertr.Bezeichnung"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(16, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 23)
        Me.Label21.TabIndex = 117
        Me.Label21.Text = "Arbeitnehmer"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vertragsende
        '
        Me.lbl_Vertragsende.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Vertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragsende.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Vertragsende.Location = New System.Drawing.Point(16, 258)
        Me.lbl_Vertragsende.Name = "lbl_Vertragsende"
        Me.lbl_Vertragsende.Size = New System.Drawing.Size(128, 23)
        Me.lbl_Vertragsende.TabIndex = 116
        Me.lbl_Vertragsende.Text = "Vertragsende"
        Me.lbl_Vertragsende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 234)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 23)
        Me.Label13.TabIndex = 115
        Me.Label13.Text = "Vertragsbeginn"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 23)
        Me.Label11.TabIndex = 114
        Me.Label11.Text = "Vertragskategorie"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 199)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "Vertrags-/Personal Nr."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Arbeitgeber"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vertragskategorie
        '
        Me.lbl_Vertragskategorie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragskategorie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragskategorie.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragskategorie.Location = New System.Drawing.Point(152, 116)
        Me.lbl_Vertragskategorie.Name = "lbl_Vertragskategorie"
        Me.lbl_Vertragskategorie.Size = New System.Drawing.Size(246, 21)
        Me.lbl_Vertragskategorie.TabIndex = 5
        Me.lbl_Vertragskategorie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_VArt
        '
        Me.lbl_VArt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_VArt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_VArt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VArt.Location = New System.Drawing.Point(152, 145)
        Me.lbl_VArt.Name = "lbl_VArt"
        Me.lbl_VArt.Size = New System.Drawing.Size(246, 21)
        Me.lbl_VArt.TabIndex = 6
        Me.lbl_VArt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_VP_loeschen
        '
        Me.but_VP_loeschen.BackColor = System.Drawing.SystemColors.Control
        Me.but_VP_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VP_loeschen.Location = New System.Drawing.Point(307, 89)
        Me.but_VP_loeschen.Name = "but_VP_loeschen"
        Me.but_VP_loeschen.Size = New System.Drawing.Size(64, 21)
        Me.but_VP_loeschen.TabIndex = 4
        Me.but_VP_loeschen.TabStop = False
        Me.but_VP_loeschen.Text = "löschen"
        Me.but_VP_loeschen.UseVisualStyleBackColor = True
        '
        'txtsVBezeichnung
        '
        Me.txtsVBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsVBezeichnung.Location = New System.Drawing.Point(152, 173)
        Me.txtsVBezeichnung.Name = "txtsVBezeichnung"
        Me.txtsVBezeichnung.Size = New System.Drawing.Size(246, 21)
        Me.txtsVBezeichnung.TabIndex = 7
        '
        'lbl_VtrgUebs
        '
        Me.lbl_VtrgUebs.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VtrgUebs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_VtrgUebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_VtrgUebs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VtrgUebs.ForeColor = System.Drawing.Color.Gray
        Me.lbl_VtrgUebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_VtrgUebs.Name = "lbl_VtrgUebs"
        Me.lbl_VtrgUebs.Size = New System.Drawing.Size(790, 30)
        Me.lbl_VtrgUebs.TabIndex = 93
        Me.lbl_VtrgUebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(152, 65)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(246, 21)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(19, 344)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(379, 76)
        Me.txt_Memo.TabIndex = 12
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(152, 36)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(246, 23)
        Me.comiVertragseigner.TabIndex = 0
        '
        'txtdVertragsende
        '
        Me.txtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsende.Location = New System.Drawing.Point(152, 259)
        Me.txtdVertragsende.Name = "txtdVertragsende"
        Me.txtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsende.TabIndex = 11
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(152, 232)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 9
        '
        'comiVKat
        '
        Me.comiVKat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVKat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVKat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVKat.Location = New System.Drawing.Point(152, 116)
        Me.comiVKat.Name = "comiVKat"
        Me.comiVKat.Size = New System.Drawing.Size(246, 23)
        Me.comiVKat.TabIndex = 7
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(152, 200)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(246, 21)
        Me.txt_Vertragsnummer.TabIndex = 8
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(253, 285)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(145, 23)
        Me.Label25.TabIndex = 109
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(702, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 105
        Me.PictureBox1.TabStop = False
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackColor = System.Drawing.SystemColors.Control
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.Image = My.Resources.Resources.openfolderHS
        Me.but_WahlNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_WahlNeu.Location = New System.Drawing.Point(152, 89)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(85, 21)
        Me.but_WahlNeu.TabIndex = 2
        Me.but_WahlNeu.Text = "wahl  |  neu"
        Me.but_WahlNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.SystemColors.Control
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Image = My.Resources.Resources.PropertiesHS
        Me.but_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Details.Location = New System.Drawing.Point(240, 89)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(64, 21)
        Me.but_Details.TabIndex = 3
        Me.but_Details.Text = "Details"
        Me.but_Details.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'TabPage_EinAus
        '
        Me.TabPage_EinAus.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_EinAus.Controls.Add(Me.Label23)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox7)
        Me.TabPage_EinAus.Controls.Add(Me.Label20)
        Me.TabPage_EinAus.Controls.Add(Me.Label19)
        Me.TabPage_EinAus.Controls.Add(Me.Label8)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox10)
        Me.TabPage_EinAus.Controls.Add(Me.Label4)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox9)
        Me.TabPage_EinAus.Controls.Add(Me.Label24)
        Me.TabPage_EinAus.Controls.Add(Me.Label27)
        Me.TabPage_EinAus.Controls.Add(Me.Label9)
        Me.TabPage_EinAus.Controls.Add(Me.Label10)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox5)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox6)
        Me.TabPage_EinAus.Controls.Add(Me.Label5)
        Me.TabPage_EinAus.Controls.Add(Me.Label7)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox3)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox4)
        Me.TabPage_EinAus.Controls.Add(Me.Label45)
        Me.TabPage_EinAus.Controls.Add(Me.Label44)
        Me.TabPage_EinAus.Controls.Add(Me.Label43)
        Me.TabPage_EinAus.Controls.Add(Me.Label40)
        Me.TabPage_EinAus.Controls.Add(Me.Label41)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox13)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox14)
        Me.TabPage_EinAus.Controls.Add(Me.Label38)
        Me.TabPage_EinAus.Controls.Add(Me.Label39)
        Me.TabPage_EinAus.Controls.Add(Me.Label37)
        Me.TabPage_EinAus.Controls.Add(Me.Label36)
        Me.TabPage_EinAus.Controls.Add(Me.TextBox2)
        Me.TabPage_EinAus.Controls.Add(Me.Label3)
        Me.TabPage_EinAus.Controls.Add(Me.Label2)
        Me.TabPage_EinAus.Controls.Add(Me.txtwBrutto)
        Me.TabPage_EinAus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_EinAus.ImageIndex = 0
        Me.TabPage_EinAus.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_EinAus.Name = "TabPage_EinAus"
        Me.TabPage_EinAus.Size = New System.Drawing.Size(790, 436)
        Me.TabPage_EinAus.TabIndex = 0
        Me.TabPage_EinAus.Text = "Einnahmen"
        Me.TabPage_EinAus.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(271, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 15)
        Me.Label23.TabIndex = 173
        Me.Label23.Text = "?????"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(146, 78)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 21)
        Me.TextBox7.TabIndex = 172
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 15)
        Me.Label20.TabIndex = 171
        Me.Label20.Text = "Steuerklasse"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(271, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 15)
        Me.Label19.TabIndex = 170
        Me.Label19.Text = "Einkommensteuerrelevant"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 236)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 15)
        Me.Label8.TabIndex = 169
        Me.Label8.Text = "Versorgungsbezüge"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(146, 51)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(100, 21)
        Me.TextBox10.TabIndex = 168
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 23)
        Me.Label4.TabIndex = 167
        Me.Label4.Text = "Jahresbrutto"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(146, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(100, 21)
        Me.TextBox9.TabIndex = 166
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Location = New System.Drawing.Point(567, 317)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 15)
        Me.Label24.TabIndex = 164
        Me.Label24.Text = "0,00"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Location = New System.Drawing.Point(567, 285)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(103, 15)
        Me.Label27.TabIndex = 163
        Me.Label27.Text = "0,00"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(461, 317)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 15)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "0,00"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(461, 285)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 15)
        Me.Label10.TabIndex = 158
        Me.Label10.Text = "0,00"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(464, 233)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 21)
        Me.TextBox5.TabIndex = 157
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(464, 206)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 21)
        Me.TextBox6.TabIndex = 156
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(355, 317)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 15)
        Me.Label5.TabIndex = 154
        Me.Label5.Text = "0,00"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(355, 285)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 15)
        Me.Label7.TabIndex = 153
        Me.Label7.Text = "0,00"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(358, 233)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.TextBox3.TabIndex = 152
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(358, 206)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 21)
        Me.TextBox4.TabIndex = 151
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(252, 177)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 23)
        Me.Label45.TabIndex = 150
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(144, 177)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(102, 23)
        Me.Label44.TabIndex = 150
        Me.Label44.Text = "monatlich"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(8, 177)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(102, 23)
        Me.Label43.TabIndex = 149
        Me.Label43.Text = "Einkommen"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label40.Location = New System.Drawing.Point(249, 317)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(103, 15)
        Me.Label40.TabIndex = 147
        Me.Label40.Text = "0,00"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Location = New System.Drawing.Point(249, 285)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(103, 15)
        Me.Label41.TabIndex = 146
        Me.Label41.Text = "0,00"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(252, 233)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(100, 21)
        Me.TextBox13.TabIndex = 143
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(252, 206)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 21)
        Me.TextBox14.TabIndex = 142
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Location = New System.Drawing.Point(143, 317)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(103, 15)
        Me.Label38.TabIndex = 141
        Me.Label38.Text = "0,00"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(8, 317)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 15)
        Me.Label39.TabIndex = 140
        Me.Label39.Text = "Netto"
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Location = New System.Drawing.Point(143, 285)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(103, 15)
        Me.Label37.TabIndex = 139
        Me.Label37.Text = "0,00"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(8, 285)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(118, 15)
        Me.Label36.TabIndex = 138
        Me.Label36.Text = "Summe der Abzüge"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(146, 233)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 21)
        Me.TextBox2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Versorgungsbezüge"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Bruttogehalt"
        '
        'txtwBrutto
        '
        Me.txtwBrutto.Location = New System.Drawing.Point(146, 206)
        Me.txtwBrutto.Name = "txtwBrutto"
        Me.txtwBrutto.Size = New System.Drawing.Size(100, 21)
        Me.txtwBrutto.TabIndex = 0
        '
        'TabPageAbzuege
        '
        Me.TabPageAbzuege.Controls.Add(Me.ListView1)
        Me.TabPageAbzuege.Location = New System.Drawing.Point(4, 26)
        Me.TabPageAbzuege.Name = "TabPageAbzuege"
        Me.TabPageAbzuege.Size = New System.Drawing.Size(790, 436)
        Me.TabPageAbzuege.TabIndex = 3
        Me.TabPageAbzuege.Text = "Abzüge"
        Me.TabPageAbzuege.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListViewGroup1.Header = "ListViewGroup"
        ListViewGroup1.Name = "ListViewGroup1"
        ListViewGroup2.Header = "ListViewGroup"
        ListViewGroup2.Name = "ListViewGroup2"
        ListViewGroup3.Header = "ListViewGroup"
        ListViewGroup3.Name = "ListViewGroup3"
        Me.ListView1.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3})
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(790, 436)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 155
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 152
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPageDokumente.ImageIndex = 2
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(790, 436)
        Me.TabPageDokumente.TabIndex = 2
        Me.TabPageDokumente.Text = "Dokumente"
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        '
        'but_zurueck
        '
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_zurueck.Location = New System.Drawing.Point(224, 511)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(80, 23)
        Me.but_zurueck.TabIndex = 220
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'But_Hilfe
        '
        Me.But_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Hilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Hilfe.Location = New System.Drawing.Point(9, 511)
        Me.But_Hilfe.Name = "But_Hilfe"
        Me.But_Hilfe.Size = New System.Drawing.Size(80, 23)
        Me.But_Hilfe.TabIndex = 219
        Me.But_Hilfe.TabStop = False
        Me.But_Hilfe.Text = "Hilfe"
        Me.But_Hilfe.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(97, 511)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(88, 23)
        Me.but_loeschen.TabIndex = 217
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(527, 511)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(100, 23)
        Me.but_OK.TabIndex = 214
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(633, 511)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 23)
        Me.but_Abbrechen.TabIndex = 215
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'but_weiter
        '
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_weiter.Location = New System.Drawing.Point(312, 511)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(80, 23)
        Me.but_weiter.TabIndex = 216
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = "weiter >"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(412, 511)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(109, 23)
        Me.lbl_LoeschFrage.TabIndex = 221
        Me.lbl_LoeschFrage.Text = "alles löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_LoeschFrage.Visible = False
        '
        'but_Aenderungsmodus
        '
        Me.but_Aenderungsmodus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aenderungsmodus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Aenderungsmodus.Location = New System.Drawing.Point(100, 511)
        Me.but_Aenderungsmodus.Name = "but_Aenderungsmodus"
        Me.but_Aenderungsmodus.Size = New System.Drawing.Size(104, 23)
        Me.but_Aenderungsmodus.TabIndex = 218
        Me.but_Aenderungsmodus.TabStop = False
        Me.but_Aenderungsmodus.Text = "Änderungsmodus"
        '
        'com_KueMoeglZum
        '
        Me.com_KueMoeglZum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.com_KueMoeglZum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_KueMoeglZum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_KueMoeglZum.ItemHeight = 13
        Me.com_KueMoeglZum.Items.AddRange(New Object() {"taggenau", "Monatsende", "Quartalsende", "Jahresende"})
        Me.com_KueMoeglZum.Location = New System.Drawing.Point(154, 78)
        Me.com_KueMoeglZum.Name = "com_KueMoeglZum"
        Me.com_KueMoeglZum.Size = New System.Drawing.Size(112, 21)
        Me.com_KueMoeglZum.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(11, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 23)
        Me.Label18.TabIndex = 21
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(11, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(152, 23)
        Me.Label15.TabIndex = 31
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(11, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 23)
        Me.Label14.TabIndex = 12
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdKuendFruehestens
        '
        Me.txtdKuendFruehestens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdKuendFruehestens.Location = New System.Drawing.Point(154, 25)
        Me.txtdKuendFruehestens.Name = "txtdKuendFruehestens"
        Me.txtdKuendFruehestens.Size = New System.Drawing.Size(112, 20)
        Me.txtdKuendFruehestens.TabIndex = 0
        '
        'txtlKuendigungsfristMon
        '
        Me.txtlKuendigungsfristMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlKuendigungsfristMon.Location = New System.Drawing.Point(154, 52)
        Me.txtlKuendigungsfristMon.Name = "txtlKuendigungsfristMon"
        Me.txtlKuendigungsfristMon.Size = New System.Drawing.Size(56, 20)
        Me.txtlKuendigungsfristMon.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(11, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 23)
        Me.Label16.TabIndex = 16
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(11, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 23)
        Me.Label17.TabIndex = 17
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdgekuendigtZum
        '
        Me.txtdgekuendigtZum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdgekuendigtZum.Location = New System.Drawing.Point(154, 136)
        Me.txtdgekuendigtZum.Name = "txtdgekuendigtZum"
        Me.txtdgekuendigtZum.Size = New System.Drawing.Size(88, 20)
        Me.txtdgekuendigtZum.TabIndex = 5
        '
        'txtdgekuendigtAm
        '
        Me.txtdgekuendigtAm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdgekuendigtAm.Location = New System.Drawing.Point(154, 110)
        Me.txtdgekuendigtAm.Name = "txtdgekuendigtAm"
        Me.txtdgekuendigtAm.Size = New System.Drawing.Size(112, 20)
        Me.txtdgekuendigtAm.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(218, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 23)
        Me.Label22.TabIndex = 2
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_KuendRechnen
        '
        Me.but_KuendRechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KuendRechnen.Image = My.Resources.Resources.CalculatorHS
        Me.but_KuendRechnen.Location = New System.Drawing.Point(242, 135)
        Me.but_KuendRechnen.Name = "but_KuendRechnen"
        Me.but_KuendRechnen.Size = New System.Drawing.Size(24, 21)
        Me.but_KuendRechnen.TabIndex = 112
        Me.but_KuendRechnen.Text = "="
        '
        'Form_Gehalt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 544)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.But_Hilfe)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.but_Aenderungsmodus)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Gehalt"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Arbeitsvertrag"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageVertrag.ResumeLayout(False)
        Me.TabPageVertrag.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_EinAus.ResumeLayout(False)
        Me.TabPage_EinAus.PerformLayout()
        Me.TabPageAbzuege.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_EinAus As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents but_zurueck As System.Windows.Forms.Button
    Friend WithEvents But_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_weiter As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents but_Aenderungsmodus As System.Windows.Forms.Button
    Friend WithEvents TabPageAbzuege As System.Windows.Forms.TabPage
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtwBrutto As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TabPageVertrag As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Vertragskategorie As System.Windows.Forms.Label
    Friend WithEvents lbl_VArt As System.Windows.Forms.Label
    Friend WithEvents but_VP_loeschen As System.Windows.Forms.Button
    Friend WithEvents txtsVBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents txtdVertragsende As System.Windows.Forms.TextBox
    Friend WithEvents txtdVertragsbeginn As System.Windows.Forms.TextBox
    Friend WithEvents comiVKat As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Vertragsnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents com_KueMoeglZum As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtdKuendFruehestens As System.Windows.Forms.TextBox
    Friend WithEvents txtlKuendigungsfristMon As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtdgekuendigtZum As System.Windows.Forms.TextBox
    Friend WithEvents txtdgekuendigtAm As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents but_KuendRechnen As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_VtrgUebs As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Vertragsende As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
