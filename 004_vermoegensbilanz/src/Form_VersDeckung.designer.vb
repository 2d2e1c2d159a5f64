<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_VersDeckung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_VersDeckung))
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComiVersArt = New System.Windows.Forms.ComboBox
        Me.txt_Deckung = New System.Windows.Forms.TextBox
        Me.LabelLeistungBis = New System.Windows.Forms.Label
        Me.LabelVersSu1 = New System.Windows.Forms.Label
        Me.comsIntervall = New System.Windows.Forms.ComboBox
        Me.LabelSB = New System.Windows.Forms.Label
        Me.labelLeistung = New System.Windows.Forms.Label
        Me.but_Angebote = New System.Windows.Forms.Button
        Me.but_AngebotSpeichern = New System.Windows.Forms.Button
        Me.lbl_HauptZusatz = New System.Windows.Forms.Label
        Me.lbl_LoeschHinweis = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.LabelAnz = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbl_VBezeichnung = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtpdynamik = New System.Windows.Forms.TextBox
        Me.txtwVersSumme1 = New System.Windows.Forms.TextBox
        Me.txtwVersSumme2 = New System.Windows.Forms.TextBox
        Me.txtwVersSumme3 = New System.Windows.Forms.TextBox
        Me.TxtdLeistungBis = New System.Windows.Forms.TextBox
        Me.txtwLeistung = New System.Windows.Forms.TextBox
        Me.LabelDynamik = New System.Windows.Forms.Label
        Me.LabelProgression = New System.Windows.Forms.Label
        Me.GroupBoxGesRVDaten = New DevExpress.XtraEditors.GroupControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtdRegelaltersgrenze = New System.Windows.Forms.TextBox
        Me.lbl_Faelligkeitsdatum = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtwRI_RenteMitWE = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtwRI_RenteOhneWE = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtwRI_RenteErwMindg = New System.Windows.Forms.TextBox
        Me.LabelVersSu3 = New System.Windows.Forms.Label
        Me.LabelVersSu2 = New System.Windows.Forms.Label
        Me.txtlprogression = New System.Windows.Forms.TextBox
        Me.txtwBeitrag = New System.Windows.Forms.TextBox
        Me.Chk_BeitragsfreiBeiLeistung = New System.Windows.Forms.CheckBox
        Me.txt_VMerkmale = New System.Windows.Forms.TextBox
        Me.LabelIntervall = New System.Windows.Forms.Label
        Me.txt_Selbstbeteiligung = New System.Windows.Forms.TextBox
        Me.txt_Tarif = New System.Windows.Forms.TextBox
        Me.LabelTarif = New System.Windows.Forms.Label
        Me.LabelVSErhProz = New System.Windows.Forms.Label
        Me.LabelBeitrag = New System.Windows.Forms.Label
        Me.chk_Pauschal = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.GroupBoxGesRVDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGesRVDaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.Location = New System.Drawing.Point(771, 325)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 15
        Me.but_abbrechen.Text = "Abbrechen"
        Me.but_abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(690, 325)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 14
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'ComiVersArt
        '
        Me.ComiVersArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComiVersArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComiVersArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiVersArt.DropDownWidth = 300
        Me.ComiVersArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiVersArt.Location = New System.Drawing.Point(156, 80)
        Me.ComiVersArt.Name = "ComiVersArt"
        Me.ComiVersArt.Size = New System.Drawing.Size(286, 23)
        Me.ComiVersArt.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ComiVersArt, "Wählen Sie eine Vers.Art aus")
        '
        'txt_Deckung
        '
        Me.txt_Deckung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Deckung.Location = New System.Drawing.Point(156, 109)
        Me.txt_Deckung.MaxLength = 100
        Me.txt_Deckung.Name = "txt_Deckung"
        Me.txt_Deckung.Size = New System.Drawing.Size(286, 21)
        Me.txt_Deckung.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txt_Deckung, "Erfassen Sie hier Ihre Versicherungsbezeichnung, die jedoch " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in der Art v" & _
                "on der oberen Einstellung nicht abweichen sollte.")
        '
        'LabelLeistungBis
        '
        Me.LabelLeistungBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLeistungBis.ForeColor = System.Drawing.Color.DimGray
        Me.LabelLeistungBis.Location = New System.Drawing.Point(213, 59)
        Me.LabelLeistungBis.Name = "LabelLeistungBis"
        Me.LabelLeistungBis.Size = New System.Drawing.Size(77, 21)
        Me.LabelLeistungBis.TabIndex = 85
        Me.LabelLeistungBis.Text = "Leistung bis"
        Me.LabelLeistungBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelLeistungBis, "Rente, Tagesgeld etc.")
        Me.LabelLeistungBis.Visible = False
        '
        'LabelVersSu1
        '
        Me.LabelVersSu1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersSu1.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVersSu1.Location = New System.Drawing.Point(4, 5)
        Me.LabelVersSu1.Name = "LabelVersSu1"
        Me.LabelVersSu1.Size = New System.Drawing.Size(100, 21)
        Me.LabelVersSu1.TabIndex = 83
        Me.LabelVersSu1.Text = "VS Personens."
        Me.LabelVersSu1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelVersSu1, "VS=Versicherungssumme")
        Me.LabelVersSu1.Visible = False
        '
        'comsIntervall
        '
        Me.comsIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comsIntervall.DropDownWidth = 80
        Me.comsIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comsIntervall.FormattingEnabled = True
        Me.comsIntervall.Location = New System.Drawing.Point(299, 32)
        Me.comsIntervall.Name = "comsIntervall"
        Me.comsIntervall.Size = New System.Drawing.Size(100, 23)
        Me.comsIntervall.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.comsIntervall, "Leistungsintervall" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Intervall bei regelmäßige" & _
                "n Leistungen")
        Me.comsIntervall.Visible = False
        '
        'LabelSB
        '
        Me.LabelSB.AutoSize = True
        Me.LabelSB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSB.ForeColor = System.Drawing.Color.DimGray
        Me.LabelSB.Location = New System.Drawing.Point(408, 36)
        Me.LabelSB.Name = "LabelSB"
        Me.LabelSB.Size = New System.Drawing.Size(23, 15)
        Me.LabelSB.TabIndex = 72
        Me.LabelSB.Text = "SB"
        Me.ToolTip1.SetToolTip(Me.LabelSB, "Selbstbeteiligung, Selbstbehalt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit Zusatz % oder Euro ange" & _
                "ben")
        Me.LabelSB.Visible = False
        '
        'labelLeistung
        '
        Me.labelLeistung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLeistung.ForeColor = System.Drawing.Color.DimGray
        Me.labelLeistung.Location = New System.Drawing.Point(213, 5)
        Me.labelLeistung.Name = "labelLeistung"
        Me.labelLeistung.Size = New System.Drawing.Size(88, 21)
        Me.labelLeistung.TabIndex = 68
        Me.labelLeistung.Text = "Tagesg./Rente"
        Me.labelLeistung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labelLeistung, "Rente, Tagesgeld etc.")
        Me.labelLeistung.Visible = False
        '
        'but_Angebote
        '
        Me.but_Angebote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Angebote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Angebote.Location = New System.Drawing.Point(724, 79)
        Me.but_Angebote.Name = "but_Angebote"
        Me.but_Angebote.Size = New System.Drawing.Size(122, 23)
        Me.but_Angebote.TabIndex = 17
        Me.but_Angebote.TabStop = False
        Me.but_Angebote.Text = "Angebote"
        Me.but_Angebote.UseVisualStyleBackColor = True
        Me.but_Angebote.Visible = False
        '
        'but_AngebotSpeichern
        '
        Me.but_AngebotSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_AngebotSpeichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AngebotSpeichern.Location = New System.Drawing.Point(12, 325)
        Me.but_AngebotSpeichern.Name = "but_AngebotSpeichern"
        Me.but_AngebotSpeichern.Size = New System.Drawing.Size(122, 23)
        Me.but_AngebotSpeichern.TabIndex = 16
        Me.but_AngebotSpeichern.TabStop = False
        Me.but_AngebotSpeichern.Text = "als Angebot speichern"
        Me.but_AngebotSpeichern.UseVisualStyleBackColor = True
        Me.but_AngebotSpeichern.Visible = False
        '
        'lbl_HauptZusatz
        '
        Me.lbl_HauptZusatz.AutoSize = True
        Me.lbl_HauptZusatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HauptZusatz.Location = New System.Drawing.Point(15, 83)
        Me.lbl_HauptZusatz.Name = "lbl_HauptZusatz"
        Me.lbl_HauptZusatz.Size = New System.Drawing.Size(116, 15)
        Me.lbl_HauptZusatz.TabIndex = 18
        Me.lbl_HauptZusatz.Text = "Zusatzabsicherung"
        '
        'lbl_LoeschHinweis
        '
        Me.lbl_LoeschHinweis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschHinweis.AutoSize = True
        Me.lbl_LoeschHinweis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschHinweis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschHinweis.Location = New System.Drawing.Point(565, 328)
        Me.lbl_LoeschHinweis.Name = "lbl_LoeschHinweis"
        Me.lbl_LoeschHinweis.Size = New System.Drawing.Size(119, 16)
        Me.lbl_LoeschHinweis.TabIndex = 17
        Me.lbl_LoeschHinweis.Text = "wirklich löschen?"
        Me.lbl_LoeschHinweis.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(584, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(177, 15)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "wesentliche Vertragsmerkmale"
        '
        'LabelAnz
        '
        Me.LabelAnz.AutoSize = True
        Me.LabelAnz.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnz.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelAnz.Location = New System.Drawing.Point(760, 148)
        Me.LabelAnz.Name = "LabelAnz"
        Me.LabelAnz.Size = New System.Drawing.Size(87, 14)
        Me.LabelAnz.TabIndex = 59
        Me.LabelAnz.Text = "0 v. max. 255 St."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 15)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Ihre Bezeichnung"
        '
        'lbl_VBezeichnung
        '
        Me.lbl_VBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VBezeichnung.Location = New System.Drawing.Point(156, 80)
        Me.lbl_VBezeichnung.Name = "lbl_VBezeichnung"
        Me.lbl_VBezeichnung.Size = New System.Drawing.Size(279, 21)
        Me.lbl_VBezeichnung.TabIndex = 125
        Me.lbl_VBezeichnung.Text = "Label1"
        Me.lbl_VBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtpdynamik)
        Me.Panel1.Controls.Add(Me.txtwVersSumme1)
        Me.Panel1.Controls.Add(Me.txtwVersSumme2)
        Me.Panel1.Controls.Add(Me.txtwVersSumme3)
        Me.Panel1.Controls.Add(Me.TxtdLeistungBis)
        Me.Panel1.Controls.Add(Me.txtwLeistung)
        Me.Panel1.Controls.Add(Me.LabelDynamik)
        Me.Panel1.Controls.Add(Me.LabelProgression)
        Me.Panel1.Controls.Add(Me.GroupBoxGesRVDaten)
        Me.Panel1.Controls.Add(Me.LabelVersSu3)
        Me.Panel1.Controls.Add(Me.LabelVersSu2)
        Me.Panel1.Controls.Add(Me.txtlprogression)
        Me.Panel1.Controls.Add(Me.txtwBeitrag)
        Me.Panel1.Controls.Add(Me.Chk_BeitragsfreiBeiLeistung)
        Me.Panel1.Controls.Add(Me.LabelLeistungBis)
        Me.Panel1.Controls.Add(Me.LabelVersSu1)
        Me.Panel1.Controls.Add(Me.txt_VMerkmale)
        Me.Panel1.Controls.Add(Me.comsIntervall)
        Me.Panel1.Controls.Add(Me.LabelIntervall)
        Me.Panel1.Controls.Add(Me.txt_Selbstbeteiligung)
        Me.Panel1.Controls.Add(Me.LabelSB)
        Me.Panel1.Controls.Add(Me.txt_Tarif)
        Me.Panel1.Controls.Add(Me.LabelTarif)
        Me.Panel1.Controls.Add(Me.LabelVSErhProz)
        Me.Panel1.Controls.Add(Me.labelLeistung)
        Me.Panel1.Controls.Add(Me.LabelBeitrag)
        Me.Panel1.Controls.Add(Me.chk_Pauschal)
        Me.Panel1.Location = New System.Drawing.Point(12, 165)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(840, 115)
        Me.Panel1.TabIndex = 126
        '
        'txtpdynamik
        '
        Me.txtpdynamik.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpdynamik.Location = New System.Drawing.Point(164, 86)
        Me.txtpdynamik.MaxLength = 20
        Me.txtpdynamik.Name = "txtpdynamik"
        Me.txtpdynamik.Size = New System.Drawing.Size(42, 21)
        Me.txtpdynamik.TabIndex = 5
        Me.txtpdynamik.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpdynamik.Visible = False
        '
        'txtwVersSumme1
        '
        Me.txtwVersSumme1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwVersSumme1.Location = New System.Drawing.Point(106, 5)
        Me.txtwVersSumme1.Name = "txtwVersSumme1"
        Me.txtwVersSumme1.Size = New System.Drawing.Size(100, 21)
        Me.txtwVersSumme1.TabIndex = 0
        Me.txtwVersSumme1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwVersSumme1.Visible = False
        '
        'txtwVersSumme2
        '
        Me.txtwVersSumme2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwVersSumme2.Location = New System.Drawing.Point(106, 32)
        Me.txtwVersSumme2.MaxLength = 50
        Me.txtwVersSumme2.Name = "txtwVersSumme2"
        Me.txtwVersSumme2.Size = New System.Drawing.Size(100, 21)
        Me.txtwVersSumme2.TabIndex = 1
        Me.txtwVersSumme2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwVersSumme2.Visible = False
        '
        'txtwVersSumme3
        '
        Me.txtwVersSumme3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwVersSumme3.Location = New System.Drawing.Point(106, 59)
        Me.txtwVersSumme3.MaxLength = 50
        Me.txtwVersSumme3.Name = "txtwVersSumme3"
        Me.txtwVersSumme3.Size = New System.Drawing.Size(100, 21)
        Me.txtwVersSumme3.TabIndex = 2
        Me.txtwVersSumme3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwVersSumme3.Visible = False
        '
        'TxtdLeistungBis
        '
        Me.TxtdLeistungBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdLeistungBis.Location = New System.Drawing.Point(299, 59)
        Me.TxtdLeistungBis.Name = "TxtdLeistungBis"
        Me.TxtdLeistungBis.Size = New System.Drawing.Size(100, 21)
        Me.TxtdLeistungBis.TabIndex = 8
        Me.TxtdLeistungBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtdLeistungBis.Visible = False
        '
        'txtwLeistung
        '
        Me.txtwLeistung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwLeistung.Location = New System.Drawing.Point(299, 6)
        Me.txtwLeistung.Name = "txtwLeistung"
        Me.txtwLeistung.Size = New System.Drawing.Size(100, 21)
        Me.txtwLeistung.TabIndex = 6
        Me.txtwLeistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwLeistung.Visible = False
        '
        'LabelDynamik
        '
        Me.LabelDynamik.AutoSize = True
        Me.LabelDynamik.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDynamik.ForeColor = System.Drawing.Color.DimGray
        Me.LabelDynamik.Location = New System.Drawing.Point(100, 89)
        Me.LabelDynamik.Name = "LabelDynamik"
        Me.LabelDynamik.Size = New System.Drawing.Size(60, 15)
        Me.LabelDynamik.TabIndex = 4
        Me.LabelDynamik.Text = "jährl.Erhg"
        Me.LabelDynamik.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelDynamik.Visible = False
        '
        'LabelProgression
        '
        Me.LabelProgression.AutoSize = True
        Me.LabelProgression.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgression.ForeColor = System.Drawing.Color.DimGray
        Me.LabelProgression.Location = New System.Drawing.Point(408, 63)
        Me.LabelProgression.Name = "LabelProgression"
        Me.LabelProgression.Size = New System.Drawing.Size(75, 15)
        Me.LabelProgression.TabIndex = 123
        Me.LabelProgression.Text = "Progression"
        Me.LabelProgression.Visible = False
        '
        'GroupBoxGesRVDaten
        '
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label7)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtdRegelaltersgrenze)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.lbl_Faelligkeitsdatum)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label5)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteMitWE)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label3)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteOhneWE)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label4)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteErwMindg)
        Me.GroupBoxGesRVDaten.Location = New System.Drawing.Point(5, 114)
        Me.GroupBoxGesRVDaten.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxGesRVDaten.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxGesRVDaten.Name = "GroupBoxGesRVDaten"
        Me.GroupBoxGesRVDaten.ShowCaption = False
        Me.GroupBoxGesRVDaten.Size = New System.Drawing.Size(557, 103)
        Me.GroupBoxGesRVDaten.TabIndex = 122
        Me.GroupBoxGesRVDaten.Text = "Voraussichtliche Werte lt. Renteninformation"
        Me.GroupBoxGesRVDaten.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(337, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 18)
        Me.Label7.TabIndex = 772
        Me.Label7.Text = "Regulärer Rentenbeginn"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdRegelaltersgrenze
        '
        Me.txtdRegelaltersgrenze.BackColor = System.Drawing.SystemColors.Window
        Me.txtdRegelaltersgrenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdRegelaltersgrenze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdRegelaltersgrenze.Location = New System.Drawing.Point(340, 35)
        Me.txtdRegelaltersgrenze.Name = "txtdRegelaltersgrenze"
        Me.txtdRegelaltersgrenze.Size = New System.Drawing.Size(114, 21)
        Me.txtdRegelaltersgrenze.TabIndex = 3
        Me.txtdRegelaltersgrenze.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Faelligkeitsdatum
        '
        Me.lbl_Faelligkeitsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Faelligkeitsdatum.Location = New System.Drawing.Point(337, 63)
        Me.lbl_Faelligkeitsdatum.Name = "lbl_Faelligkeitsdatum"
        Me.lbl_Faelligkeitsdatum.Size = New System.Drawing.Size(119, 18)
        Me.lbl_Faelligkeitsdatum.TabIndex = 771
        Me.lbl_Faelligkeitsdatum.Text = "(Regelaltersgrenze)"
        Me.lbl_Faelligkeitsdatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label5.Location = New System.Drawing.Point(5, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 21)
        Me.Label5.TabIndex = 769
        Me.Label5.Text = "Rente bei weiterer Einzahlung ca. *"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteMitWE
        '
        Me.txtwRI_RenteMitWE.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteMitWE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteMitWE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteMitWE.Location = New System.Drawing.Point(213, 62)
        Me.txtwRI_RenteMitWE.Name = "txtwRI_RenteMitWE"
        Me.txtwRI_RenteMitWE.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteMitWE.TabIndex = 2
        Me.txtwRI_RenteMitWE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label3.Location = New System.Drawing.Point(5, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 21)
        Me.Label3.TabIndex = 768
        Me.Label3.Text = "Rente ohne weitere Einzahlung ca. *"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteOhneWE
        '
        Me.txtwRI_RenteOhneWE.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteOhneWE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteOhneWE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteOhneWE.Location = New System.Drawing.Point(213, 35)
        Me.txtwRI_RenteOhneWE.Name = "txtwRI_RenteOhneWE"
        Me.txtwRI_RenteOhneWE.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteOhneWE.TabIndex = 1
        Me.txtwRI_RenteOhneWE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(5, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 21)
        Me.Label4.TabIndex = 767
        Me.Label4.Text = "Rente bei voller Erwerbsminderung"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteErwMindg
        '
        Me.txtwRI_RenteErwMindg.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteErwMindg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteErwMindg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteErwMindg.Location = New System.Drawing.Point(213, 8)
        Me.txtwRI_RenteErwMindg.Name = "txtwRI_RenteErwMindg"
        Me.txtwRI_RenteErwMindg.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteErwMindg.TabIndex = 0
        Me.txtwRI_RenteErwMindg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelVersSu3
        '
        Me.LabelVersSu3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersSu3.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVersSu3.Location = New System.Drawing.Point(4, 59)
        Me.LabelVersSu3.Name = "LabelVersSu3"
        Me.LabelVersSu3.Size = New System.Drawing.Size(100, 21)
        Me.LabelVersSu3.TabIndex = 92
        Me.LabelVersSu3.Text = "VS Vermögenss."
        Me.LabelVersSu3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelVersSu3.Visible = False
        '
        'LabelVersSu2
        '
        Me.LabelVersSu2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersSu2.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVersSu2.Location = New System.Drawing.Point(4, 32)
        Me.LabelVersSu2.Name = "LabelVersSu2"
        Me.LabelVersSu2.Size = New System.Drawing.Size(100, 21)
        Me.LabelVersSu2.TabIndex = 91
        Me.LabelVersSu2.Text = "VS Sachschad."
        Me.LabelVersSu2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelVersSu2.Visible = False
        '
        'txtlprogression
        '
        Me.txtlprogression.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlprogression.Location = New System.Drawing.Point(485, 60)
        Me.txtlprogression.MaxLength = 50
        Me.txtlprogression.Name = "txtlprogression"
        Me.txtlprogression.Size = New System.Drawing.Size(80, 21)
        Me.txtlprogression.TabIndex = 12
        Me.txtlprogression.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtlprogression.Visible = False
        '
        'txtwBeitrag
        '
        Me.txtwBeitrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBeitrag.Location = New System.Drawing.Point(485, 87)
        Me.txtwBeitrag.Name = "txtwBeitrag"
        Me.txtwBeitrag.Size = New System.Drawing.Size(80, 21)
        Me.txtwBeitrag.TabIndex = 13
        Me.txtwBeitrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwBeitrag.Visible = False
        '
        'Chk_BeitragsfreiBeiLeistung
        '
        Me.Chk_BeitragsfreiBeiLeistung.AutoSize = True
        Me.Chk_BeitragsfreiBeiLeistung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BeitragsfreiBeiLeistung.Location = New System.Drawing.Point(263, 88)
        Me.Chk_BeitragsfreiBeiLeistung.Name = "Chk_BeitragsfreiBeiLeistung"
        Me.Chk_BeitragsfreiBeiLeistung.Size = New System.Drawing.Size(136, 19)
        Me.Chk_BeitragsfreiBeiLeistung.TabIndex = 9
        Me.Chk_BeitragsfreiBeiLeistung.Text = "Beitragsfrei bei Lstg"
        Me.Chk_BeitragsfreiBeiLeistung.UseVisualStyleBackColor = True
        Me.Chk_BeitragsfreiBeiLeistung.Visible = False
        '
        'txt_VMerkmale
        '
        Me.txt_VMerkmale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VMerkmale.Location = New System.Drawing.Point(576, 5)
        Me.txt_VMerkmale.MaxLength = 255
        Me.txt_VMerkmale.Multiline = True
        Me.txt_VMerkmale.Name = "txt_VMerkmale"
        Me.txt_VMerkmale.Size = New System.Drawing.Size(258, 102)
        Me.txt_VMerkmale.TabIndex = 14
        '
        'LabelIntervall
        '
        Me.LabelIntervall.AutoSize = True
        Me.LabelIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIntervall.ForeColor = System.Drawing.Color.DimGray
        Me.LabelIntervall.Location = New System.Drawing.Point(213, 35)
        Me.LabelIntervall.Name = "LabelIntervall"
        Me.LabelIntervall.Size = New System.Drawing.Size(52, 15)
        Me.LabelIntervall.TabIndex = 76
        Me.LabelIntervall.Text = "Intervall:"
        Me.LabelIntervall.Visible = False
        '
        'txt_Selbstbeteiligung
        '
        Me.txt_Selbstbeteiligung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Selbstbeteiligung.Location = New System.Drawing.Point(455, 33)
        Me.txt_Selbstbeteiligung.MaxLength = 20
        Me.txt_Selbstbeteiligung.Name = "txt_Selbstbeteiligung"
        Me.txt_Selbstbeteiligung.Size = New System.Drawing.Size(109, 21)
        Me.txt_Selbstbeteiligung.TabIndex = 11
        Me.txt_Selbstbeteiligung.Visible = False
        '
        'txt_Tarif
        '
        Me.txt_Tarif.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Tarif.Location = New System.Drawing.Point(455, 6)
        Me.txt_Tarif.MaxLength = 50
        Me.txt_Tarif.Name = "txt_Tarif"
        Me.txt_Tarif.Size = New System.Drawing.Size(109, 21)
        Me.txt_Tarif.TabIndex = 10
        Me.txt_Tarif.Visible = False
        '
        'LabelTarif
        '
        Me.LabelTarif.AutoSize = True
        Me.LabelTarif.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTarif.ForeColor = System.Drawing.Color.DimGray
        Me.LabelTarif.Location = New System.Drawing.Point(408, 9)
        Me.LabelTarif.Name = "LabelTarif"
        Me.LabelTarif.Size = New System.Drawing.Size(30, 15)
        Me.LabelTarif.TabIndex = 63
        Me.LabelTarif.Text = "Tarif"
        Me.LabelTarif.Visible = False
        '
        'LabelVSErhProz
        '
        Me.LabelVSErhProz.AutoSize = True
        Me.LabelVSErhProz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVSErhProz.Location = New System.Drawing.Point(206, 89)
        Me.LabelVSErhProz.Name = "LabelVSErhProz"
        Me.LabelVSErhProz.Size = New System.Drawing.Size(18, 15)
        Me.LabelVSErhProz.TabIndex = 66
        Me.LabelVSErhProz.Text = "%"
        Me.LabelVSErhProz.Visible = False
        '
        'LabelBeitrag
        '
        Me.LabelBeitrag.AutoSize = True
        Me.LabelBeitrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBeitrag.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBeitrag.Location = New System.Drawing.Point(408, 90)
        Me.LabelBeitrag.Name = "LabelBeitrag"
        Me.LabelBeitrag.Size = New System.Drawing.Size(79, 15)
        Me.LabelBeitrag.TabIndex = 77
        Me.LabelBeitrag.Text = "Beitrag  jährl."
        Me.LabelBeitrag.Visible = False
        '
        'chk_Pauschal
        '
        Me.chk_Pauschal.AutoSize = True
        Me.chk_Pauschal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Pauschal.Location = New System.Drawing.Point(5, 89)
        Me.chk_Pauschal.Name = "chk_Pauschal"
        Me.chk_Pauschal.Size = New System.Drawing.Size(92, 17)
        Me.chk_Pauschal.TabIndex = 3
        Me.chk_Pauschal.Text = "P+S pauschal"
        Me.chk_Pauschal.UseVisualStyleBackColor = True
        Me.chk_Pauschal.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(837, 63)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Form_VersDeckung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 360)
        Me.Controls.Add(Me.LabelAnz)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl_VBezeichnung)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComiVersArt)
        Me.Controls.Add(Me.lbl_HauptZusatz)
        Me.Controls.Add(Me.lbl_LoeschHinweis)
        Me.Controls.Add(Me.but_AngebotSpeichern)
        Me.Controls.Add(Me.but_Angebote)
        Me.Controls.Add(Me.txt_Deckung)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_VersDeckung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Versicherung - Zusatzversicherung"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GroupBoxGesRVDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGesRVDaten.ResumeLayout(False)
        Me.GroupBoxGesRVDaten.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txt_Deckung As System.Windows.Forms.TextBox
    Friend WithEvents but_Angebote As System.Windows.Forms.Button
    Friend WithEvents but_AngebotSpeichern As System.Windows.Forms.Button
    Friend WithEvents lbl_HauptZusatz As System.Windows.Forms.Label
    Friend WithEvents lbl_LoeschHinweis As System.Windows.Forms.Label
    Friend WithEvents ComiVersArt As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelAnz As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_VBezeichnung As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtwVersSumme3 As System.Windows.Forms.TextBox
    Friend WithEvents txtwVersSumme1 As System.Windows.Forms.TextBox
    Friend WithEvents txtwVersSumme2 As System.Windows.Forms.TextBox
    Friend WithEvents txtpdynamik As System.Windows.Forms.TextBox
    Friend WithEvents LabelDynamik As System.Windows.Forms.Label
    Friend WithEvents LabelProgression As System.Windows.Forms.Label
    Friend WithEvents GroupBoxGesRVDaten As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtdRegelaltersgrenze As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Faelligkeitsdatum As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtwRI_RenteMitWE As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtwRI_RenteOhneWE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtwRI_RenteErwMindg As System.Windows.Forms.TextBox
    Friend WithEvents LabelVersSu3 As System.Windows.Forms.Label
    Friend WithEvents LabelVersSu2 As System.Windows.Forms.Label
    Friend WithEvents txtlprogression As System.Windows.Forms.TextBox
    Friend WithEvents txtwBeitrag As System.Windows.Forms.TextBox
    Friend WithEvents Chk_BeitragsfreiBeiLeistung As System.Windows.Forms.CheckBox
    Friend WithEvents TxtdLeistungBis As System.Windows.Forms.TextBox
    Friend WithEvents LabelLeistungBis As System.Windows.Forms.Label
    Friend WithEvents LabelVersSu1 As System.Windows.Forms.Label
    Friend WithEvents txt_VMerkmale As System.Windows.Forms.TextBox
    Friend WithEvents comsIntervall As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIntervall As System.Windows.Forms.Label
    Friend WithEvents txt_Selbstbeteiligung As System.Windows.Forms.TextBox
    Friend WithEvents LabelSB As System.Windows.Forms.Label
    Friend WithEvents txtwLeistung As System.Windows.Forms.TextBox
    Friend WithEvents txt_Tarif As System.Windows.Forms.TextBox
    Friend WithEvents LabelTarif As System.Windows.Forms.Label
    Friend WithEvents LabelVSErhProz As System.Windows.Forms.Label
    Friend WithEvents labelLeistung As System.Windows.Forms.Label
    Friend WithEvents LabelBeitrag As System.Windows.Forms.Label
    Friend WithEvents chk_Pauschal As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
