Partial Class Form_Sparbrief
    Inherits System.Windows.Forms.Form

    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtdZinslaufAb As System.Windows.Forms.TextBox
    Friend WithEvents chk_verlZiSchein As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ZinslaufAb As System.Windows.Forms.Label
    Friend WithEvents LabelSicherheit As System.Windows.Forms.Label
    Friend WithEvents LabelISIN As System.Windows.Forms.Label
    Friend WithEvents txt_ISIN As System.Windows.Forms.TextBox
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtwStueckzins As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtpZinssatz1 As System.Windows.Forms.TextBox
    Friend WithEvents txtdAb As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtwStartwert As System.Windows.Forms.TextBox
    Friend WithEvents txtdStartdatum As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents comiIntervallAllMon As System.Windows.Forms.ComboBox
    Friend WithEvents txtpZinssatz2 As System.Windows.Forms.TextBox
    Friend WithEvents txtwNominalbetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtwKaufspesen As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtdEnddatum As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents label_Stueckzins As System.Windows.Forms.Label
    Friend WithEvents but_Stuckzinsrechnen As System.Windows.Forms.Button
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtwKurswertKauf As System.Windows.Forms.TextBox
    Friend WithEvents but_InfoErwerbAm As System.Windows.Forms.Button
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents chk_effStuecke As System.Windows.Forms.CheckBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Inhaber As System.Windows.Forms.Label
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents lbl_KreditSicherheit As System.Windows.Forms.Label
    Friend WithEvents but_VP_loeschen As System.Windows.Forms.Button
    Friend WithEvents TxtBezeichnungDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JnVermFordDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TxtKategorieDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WaeWertAktuellDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BytEigentuemerDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPageZPChart As System.Windows.Forms.TabPage
    Friend WithEvents PanelDiaZP As System.Windows.Forms.Panel
    Friend WithEvents But_InfoVerlZinskupon As System.Windows.Forms.Button
    Friend WithEvents but_berechnen As System.Windows.Forms.Button

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_Uebs = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPageZPChart = New System.Windows.Forms.TabPage()
        Me.TabPageDokumente = New System.Windows.Forms.TabPage()
        Me.TabPageInformationen = New System.Windows.Forms.TabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.LabelISIN = New System.Windows.Forms.Label()
        Me.txt_ISIN = New System.Windows.Forms.TextBox()
        Me.LabelSicherheit = New System.Windows.Forms.Label()
        Me.comiSicherheit_SpBr = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label()
        Me.but_WahlNeu = New System.Windows.Forms.Button()
        Me.but_Details = New System.Windows.Forms.Button()
        Me.but_VP_loeschen = New System.Windows.Forms.Button()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.comiVerwendung = New System.Windows.Forms.ComboBox()
        Me.but_VwzDetails = New System.Windows.Forms.Button()
        Me.lbl_VerwendungText = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.comiDepot = New System.Windows.Forms.ComboBox()
        Me.chk_effStuecke = New System.Windows.Forms.CheckBox()
        Me.Lbl_Inhaber = New System.Windows.Forms.Label()
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Com_Portfolio = New System.Windows.Forms.ComboBox()
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label()
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtpZinssatz1 = New System.Windows.Forms.TextBox()
        Me.lbl_ZinslaufAb = New System.Windows.Forms.Label()
        Me.txtdZinslaufAb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtdAb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox()
        Me.chk_verlZiSchein = New System.Windows.Forms.CheckBox()
        Me.But_InfoVerlZinskupon = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtdEnddatum = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtdStartdatum = New System.Windows.Forms.TextBox()
        Me.but_InfoErwerbAm = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtwNominalbetrag = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtpZinssatz2 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtwKurswertKauf = New System.Windows.Forms.TextBox()
        Me.label_Stueckzins = New System.Windows.Forms.Label()
        Me.txtwStueckzins = New System.Windows.Forms.TextBox()
        Me.but_Stuckzinsrechnen = New System.Windows.Forms.Button()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtwKaufspesen = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtwStartwert = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.LblpRendite = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblwInvestiert = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblwGesamtZins = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblwKursgewinn = New System.Windows.Forms.Label()
        Me.lblwKursgewinnAktuell = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblwEndstand = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblwZinsGesamtoStZi = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblwSteuernMax = New System.Windows.Forms.Label()
        Me.lblwSteuernMaxAktuell = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblwZinsBisHeute = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblwErtrag = New System.Windows.Forms.Label()
        Me.LblwErtragAktuell = New System.Windows.Forms.Label()
        Me.PanelDiaZP = New System.Windows.Forms.Panel()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.but_zurueck = New System.Windows.Forms.Button()
        Me.but_weiter = New System.Windows.Forms.Button()
        Me.but_berechnen = New System.Windows.Forms.Button()
        Me.but_KontoAufloesen = New System.Windows.Forms.Button()
        Me.but_loeschen = New System.Windows.Forms.Button()
        Me.but_speichern = New System.Windows.Forms.Button()
        Me.but_ok = New System.Windows.Forms.Button()
        Me.but_abbrechen = New System.Windows.Forms.Button()
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Size = New System.Drawing.Size(780, 30)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Text = ""
        Me.lbl_Uebs.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(Me.lbl_Uebs)
        Me.TabControl1.Location = New System.Drawing.Point(6, 36)
        Me.TabControl1.Size = New System.Drawing.Size(768, 560)
        Me.TabControl1.Name = "TabControl1"
        Me.Controls.Add(Me.TabControl1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Sparbrief"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPageZPChart.Name = "TabPageZPChart"
        Me.TabPageZPChart.Text = "Zahlungsplan"
        Me.TabPageZPChart.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPageZPChart)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Text = "Dokumente"
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Text = "Informationen"
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Size = New System.Drawing.Size(370, 230)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Text = "Sparbrief"
        Me.TabPage2.Controls.Add(Me.GroupControl1)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 242)
        Me.GroupControl2.Size = New System.Drawing.Size(370, 150)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Text = "Depot / Inhaber"
        Me.TabPage2.Controls.Add(Me.GroupControl2)
        Me.GroupControl3.Location = New System.Drawing.Point(382, 6)
        Me.GroupControl3.Size = New System.Drawing.Size(370, 180)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Text = "Zinsen"
        Me.TabPage2.Controls.Add(Me.GroupControl3)
        Me.GroupControl4.Location = New System.Drawing.Point(382, 192)
        Me.GroupControl4.Size = New System.Drawing.Size(370, 230)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Text = "Erwerb"
        Me.TabPage2.Controls.Add(Me.GroupControl4)
        Me.GroupControl5.Location = New System.Drawing.Point(6, 428)
        Me.GroupControl5.Size = New System.Drawing.Size(746, 96)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Text = "Ertrag"
        Me.TabPage2.Controls.Add(Me.GroupControl5)
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Size = New System.Drawing.Size(110, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Bezeichnung"
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(124, 28)
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(240, 21)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.TabIndex = 1
        Me.GroupControl1.Controls.Add(Me.txt_Bezeichnung)
        Me.LabelISIN.Location = New System.Drawing.Point(8, 54)
        Me.LabelISIN.Size = New System.Drawing.Size(110, 23)
        Me.LabelISIN.Name = "LabelISIN"
        Me.LabelISIN.Text = "ISIN"
        Me.GroupControl1.Controls.Add(Me.LabelISIN)
        Me.txt_ISIN.Location = New System.Drawing.Point(124, 54)
        Me.txt_ISIN.Size = New System.Drawing.Size(120, 21)
        Me.txt_ISIN.Name = "txt_ISIN"
        Me.txt_ISIN.TabIndex = 2
        Me.GroupControl1.Controls.Add(Me.txt_ISIN)
        Me.LabelSicherheit.Location = New System.Drawing.Point(8, 80)
        Me.LabelSicherheit.Size = New System.Drawing.Size(110, 23)
        Me.LabelSicherheit.Name = "LabelSicherheit"
        Me.LabelSicherheit.Text = "Sicherheit"
        Me.GroupControl1.Controls.Add(Me.LabelSicherheit)
        Me.comiSicherheit_SpBr.Location = New System.Drawing.Point(124, 80)
        Me.comiSicherheit_SpBr.Size = New System.Drawing.Size(240, 21)
        Me.comiSicherheit_SpBr.Name = "comiSicherheit_SpBr"
        Me.comiSicherheit_SpBr.TabIndex = 3
        Me.comiSicherheit_SpBr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupControl1.Controls.Add(Me.comiSicherheit_SpBr)
        Me.Label2.Location = New System.Drawing.Point(8, 106)
        Me.Label2.Size = New System.Drawing.Size(110, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Vertragspartner"
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(124, 106)
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(240, 23)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Text = ""
        Me.lbl_Vertragspartner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GroupControl1.Controls.Add(Me.lbl_Vertragspartner)
        Me.but_WahlNeu.Location = New System.Drawing.Point(124, 132)
        Me.but_WahlNeu.Size = New System.Drawing.Size(78, 23)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Text = "wählen"
        Me.but_WahlNeu.TabIndex = 4
        Me.GroupControl1.Controls.Add(Me.but_WahlNeu)
        Me.but_Details.Location = New System.Drawing.Point(208, 132)
        Me.but_Details.Size = New System.Drawing.Size(78, 23)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Text = "Details"
        Me.but_Details.TabIndex = 5
        Me.GroupControl1.Controls.Add(Me.but_Details)
        Me.but_VP_loeschen.Location = New System.Drawing.Point(292, 132)
        Me.but_VP_loeschen.Size = New System.Drawing.Size(72, 23)
        Me.but_VP_loeschen.Name = "but_VP_loeschen"
        Me.but_VP_loeschen.Text = "entfernen"
        Me.but_VP_loeschen.TabIndex = 6
        Me.GroupControl1.Controls.Add(Me.but_VP_loeschen)
        Me.Label71.Location = New System.Drawing.Point(8, 158)
        Me.Label71.Size = New System.Drawing.Size(110, 23)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "Verwendung"
        Me.GroupControl1.Controls.Add(Me.Label71)
        Me.comiVerwendung.Location = New System.Drawing.Point(124, 158)
        Me.comiVerwendung.Size = New System.Drawing.Size(190, 21)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.TabIndex = 7
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupControl1.Controls.Add(Me.comiVerwendung)
        Me.but_VwzDetails.Location = New System.Drawing.Point(320, 158)
        Me.but_VwzDetails.Size = New System.Drawing.Size(44, 23)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Text = "..."
        Me.but_VwzDetails.TabIndex = 8
        Me.GroupControl1.Controls.Add(Me.but_VwzDetails)
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(124, 184)
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(240, 23)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Text = ""
        Me.GroupControl1.Controls.Add(Me.lbl_VerwendungText)
        Me.Label3.Location = New System.Drawing.Point(8, 28)
        Me.Label3.Size = New System.Drawing.Size(110, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Depot"
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.comiDepot.Location = New System.Drawing.Point(124, 28)
        Me.comiDepot.Size = New System.Drawing.Size(240, 21)
        Me.comiDepot.Name = "comiDepot"
        Me.comiDepot.TabIndex = 9
        Me.comiDepot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupControl2.Controls.Add(Me.comiDepot)
        Me.chk_effStuecke.Location = New System.Drawing.Point(124, 54)
        Me.chk_effStuecke.Size = New System.Drawing.Size(240, 23)
        Me.chk_effStuecke.Name = "chk_effStuecke"
        Me.chk_effStuecke.Text = "effektive Stücke (Eigenverwahrung)"
        Me.chk_effStuecke.TabIndex = 10
        Me.GroupControl2.Controls.Add(Me.chk_effStuecke)
        Me.Lbl_Inhaber.Location = New System.Drawing.Point(8, 80)
        Me.Lbl_Inhaber.Size = New System.Drawing.Size(110, 23)
        Me.Lbl_Inhaber.Name = "Lbl_Inhaber"
        Me.Lbl_Inhaber.Text = "Inhaber"
        Me.GroupControl2.Controls.Add(Me.Lbl_Inhaber)
        Me.comiVertragseigner.Location = New System.Drawing.Point(124, 80)
        Me.comiVertragseigner.Size = New System.Drawing.Size(240, 21)
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.TabIndex = 11
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupControl2.Controls.Add(Me.comiVertragseigner)
        Me.Label13.Location = New System.Drawing.Point(8, 106)
        Me.Label13.Size = New System.Drawing.Size(110, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Portfolio"
        Me.GroupControl2.Controls.Add(Me.Label13)
        Me.Com_Portfolio.Location = New System.Drawing.Point(124, 106)
        Me.Com_Portfolio.Size = New System.Drawing.Size(240, 21)
        Me.Com_Portfolio.Name = "Com_Portfolio"
        Me.Com_Portfolio.TabIndex = 12
        Me.GroupControl2.Controls.Add(Me.Com_Portfolio)
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(8, 132)
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(110, 23)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Text = "Kreditsicherheit"
        Me.lbl_KreditSicherheit.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GroupControl2.Controls.Add(Me.lbl_KreditSicherheit)
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(124, 132)
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(240, 23)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Text = "ausgebucht"
        Me.chk_KontoAufgeloest.TabIndex = 13
        Me.GroupControl2.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Label5.Location = New System.Drawing.Point(8, 28)
        Me.Label5.Size = New System.Drawing.Size(110, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Zinssatz %"
        Me.GroupControl3.Controls.Add(Me.Label5)
        Me.txtpZinssatz1.Location = New System.Drawing.Point(124, 28)
        Me.txtpZinssatz1.Size = New System.Drawing.Size(90, 21)
        Me.txtpZinssatz1.Name = "txtpZinssatz1"
        Me.txtpZinssatz1.TabIndex = 14
        Me.GroupControl3.Controls.Add(Me.txtpZinssatz1)
        Me.lbl_ZinslaufAb.Location = New System.Drawing.Point(8, 54)
        Me.lbl_ZinslaufAb.Size = New System.Drawing.Size(110, 23)
        Me.lbl_ZinslaufAb.Name = "lbl_ZinslaufAb"
        Me.lbl_ZinslaufAb.Text = "Zinslauf ab"
        Me.GroupControl3.Controls.Add(Me.lbl_ZinslaufAb)
        Me.txtdZinslaufAb.Location = New System.Drawing.Point(124, 54)
        Me.txtdZinslaufAb.Size = New System.Drawing.Size(90, 21)
        Me.txtdZinslaufAb.Name = "txtdZinslaufAb"
        Me.txtdZinslaufAb.TabIndex = 15
        Me.GroupControl3.Controls.Add(Me.txtdZinslaufAb)
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Size = New System.Drawing.Size(110, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "1. Zinstermin"
        Me.GroupControl3.Controls.Add(Me.Label6)
        Me.txtdAb.Location = New System.Drawing.Point(124, 80)
        Me.txtdAb.Size = New System.Drawing.Size(90, 21)
        Me.txtdAb.Name = "txtdAb"
        Me.txtdAb.TabIndex = 16
        Me.GroupControl3.Controls.Add(Me.txtdAb)
        Me.Label12.Location = New System.Drawing.Point(8, 106)
        Me.Label12.Size = New System.Drawing.Size(110, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Zinsintervall"
        Me.GroupControl3.Controls.Add(Me.Label12)
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(124, 106)
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(140, 21)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.TabIndex = 17
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupControl3.Controls.Add(Me.comiIntervallAllMon)
        Me.chk_verlZiSchein.Location = New System.Drawing.Point(124, 132)
        Me.chk_verlZiSchein.Size = New System.Drawing.Size(200, 23)
        Me.chk_verlZiSchein.Name = "chk_verlZiSchein"
        Me.chk_verlZiSchein.Text = "verlängerter Zinsschein"
        Me.chk_verlZiSchein.TabIndex = 18
        Me.GroupControl3.Controls.Add(Me.chk_verlZiSchein)
        Me.But_InfoVerlZinskupon.Location = New System.Drawing.Point(330, 132)
        Me.But_InfoVerlZinskupon.Size = New System.Drawing.Size(24, 23)
        Me.But_InfoVerlZinskupon.Name = "But_InfoVerlZinskupon"
        Me.But_InfoVerlZinskupon.Text = "?"
        Me.But_InfoVerlZinskupon.TabIndex = 19
        Me.GroupControl3.Controls.Add(Me.But_InfoVerlZinskupon)
        Me.Label7.Location = New System.Drawing.Point(8, 158)
        Me.Label7.Size = New System.Drawing.Size(110, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "fällig am"
        Me.GroupControl3.Controls.Add(Me.Label7)
        Me.txtdEnddatum.Location = New System.Drawing.Point(124, 158)
        Me.txtdEnddatum.Size = New System.Drawing.Size(90, 21)
        Me.txtdEnddatum.Name = "txtdEnddatum"
        Me.txtdEnddatum.TabIndex = 20
        Me.GroupControl3.Controls.Add(Me.txtdEnddatum)
        Me.Label8.Location = New System.Drawing.Point(8, 28)
        Me.Label8.Size = New System.Drawing.Size(110, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Erwerb am"
        Me.GroupControl4.Controls.Add(Me.Label8)
        Me.txtdStartdatum.Location = New System.Drawing.Point(124, 28)
        Me.txtdStartdatum.Size = New System.Drawing.Size(90, 21)
        Me.txtdStartdatum.Name = "txtdStartdatum"
        Me.txtdStartdatum.TabIndex = 21
        Me.GroupControl4.Controls.Add(Me.txtdStartdatum)
        Me.but_InfoErwerbAm.Location = New System.Drawing.Point(220, 28)
        Me.but_InfoErwerbAm.Size = New System.Drawing.Size(24, 23)
        Me.but_InfoErwerbAm.Name = "but_InfoErwerbAm"
        Me.but_InfoErwerbAm.Text = "?"
        Me.but_InfoErwerbAm.TabIndex = 22
        Me.GroupControl4.Controls.Add(Me.but_InfoErwerbAm)
        Me.Label4.Location = New System.Drawing.Point(8, 54)
        Me.Label4.Size = New System.Drawing.Size(110, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Nominalbetrag"
        Me.GroupControl4.Controls.Add(Me.Label4)
        Me.txtwNominalbetrag.Location = New System.Drawing.Point(124, 54)
        Me.txtwNominalbetrag.Size = New System.Drawing.Size(110, 21)
        Me.txtwNominalbetrag.Name = "txtwNominalbetrag"
        Me.txtwNominalbetrag.TabIndex = 23
        Me.GroupControl4.Controls.Add(Me.txtwNominalbetrag)
        Me.Label73.Location = New System.Drawing.Point(8, 80)
        Me.Label73.Size = New System.Drawing.Size(110, 23)
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Kurs %"
        Me.GroupControl4.Controls.Add(Me.Label73)
        Me.txtpZinssatz2.Location = New System.Drawing.Point(124, 80)
        Me.txtpZinssatz2.Size = New System.Drawing.Size(110, 21)
        Me.txtpZinssatz2.Name = "txtpZinssatz2"
        Me.txtpZinssatz2.TabIndex = 24
        Me.GroupControl4.Controls.Add(Me.txtpZinssatz2)
        Me.Label74.Location = New System.Drawing.Point(8, 106)
        Me.Label74.Size = New System.Drawing.Size(110, 23)
        Me.Label74.Name = "Label74"
        Me.Label74.Text = "Kurswert"
        Me.GroupControl4.Controls.Add(Me.Label74)
        Me.txtwKurswertKauf.Location = New System.Drawing.Point(124, 106)
        Me.txtwKurswertKauf.Size = New System.Drawing.Size(110, 21)
        Me.txtwKurswertKauf.Name = "txtwKurswertKauf"
        Me.txtwKurswertKauf.TabIndex = 25
        Me.txtwKurswertKauf.ReadOnly = True
        Me.GroupControl4.Controls.Add(Me.txtwKurswertKauf)
        Me.label_Stueckzins.Location = New System.Drawing.Point(8, 132)
        Me.label_Stueckzins.Size = New System.Drawing.Size(110, 23)
        Me.label_Stueckzins.Name = "label_Stueckzins"
        Me.label_Stueckzins.Text = "Stückzins"
        Me.GroupControl4.Controls.Add(Me.label_Stueckzins)
        Me.txtwStueckzins.Location = New System.Drawing.Point(124, 132)
        Me.txtwStueckzins.Size = New System.Drawing.Size(110, 21)
        Me.txtwStueckzins.Name = "txtwStueckzins"
        Me.txtwStueckzins.TabIndex = 26
        Me.GroupControl4.Controls.Add(Me.txtwStueckzins)
        Me.but_Stuckzinsrechnen.Location = New System.Drawing.Point(240, 132)
        Me.but_Stuckzinsrechnen.Size = New System.Drawing.Size(80, 23)
        Me.but_Stuckzinsrechnen.Name = "but_Stuckzinsrechnen"
        Me.but_Stuckzinsrechnen.Text = "berechnen"
        Me.but_Stuckzinsrechnen.TabIndex = 27
        Me.GroupControl4.Controls.Add(Me.but_Stuckzinsrechnen)
        Me.Label82.Location = New System.Drawing.Point(8, 158)
        Me.Label82.Size = New System.Drawing.Size(110, 23)
        Me.Label82.Name = "Label82"
        Me.Label82.Text = "Kaufspesen"
        Me.GroupControl4.Controls.Add(Me.Label82)
        Me.txtwKaufspesen.Location = New System.Drawing.Point(124, 158)
        Me.txtwKaufspesen.Size = New System.Drawing.Size(110, 21)
        Me.txtwKaufspesen.Name = "txtwKaufspesen"
        Me.txtwKaufspesen.TabIndex = 28
        Me.GroupControl4.Controls.Add(Me.txtwKaufspesen)
        Me.Label78.Location = New System.Drawing.Point(8, 184)
        Me.Label78.Size = New System.Drawing.Size(110, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "Anschaffungswert"
        Me.GroupControl4.Controls.Add(Me.Label78)
        Me.txtwStartwert.Location = New System.Drawing.Point(124, 184)
        Me.txtwStartwert.Size = New System.Drawing.Size(110, 21)
        Me.txtwStartwert.Name = "txtwStartwert"
        Me.txtwStartwert.TabIndex = 29
        Me.GroupControl4.Controls.Add(Me.txtwStartwert)
        Me.Label79.Location = New System.Drawing.Point(8, 210)
        Me.Label79.Size = New System.Drawing.Size(110, 23)
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "Rendite %"
        Me.GroupControl4.Controls.Add(Me.Label79)
        Me.LblpRendite.Location = New System.Drawing.Point(124, 210)
        Me.LblpRendite.Size = New System.Drawing.Size(110, 23)
        Me.LblpRendite.Name = "LblpRendite"
        Me.LblpRendite.Text = ""
        Me.GroupControl4.Controls.Add(Me.LblpRendite)
        Me.Label11.Location = New System.Drawing.Point(8, 28)
        Me.Label11.Size = New System.Drawing.Size(90, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "investiert"
        Me.GroupControl5.Controls.Add(Me.Label11)
        Me.lblwInvestiert.Location = New System.Drawing.Point(104, 28)
        Me.lblwInvestiert.Size = New System.Drawing.Size(90, 22)
        Me.lblwInvestiert.Name = "lblwInvestiert"
        Me.lblwInvestiert.Text = ""
        Me.lblwInvestiert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwInvestiert)
        Me.Label14.Location = New System.Drawing.Point(200, 28)
        Me.Label14.Size = New System.Drawing.Size(110, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Zinsen gesamt"
        Me.GroupControl5.Controls.Add(Me.Label14)
        Me.lblwGesamtZins.Location = New System.Drawing.Point(316, 28)
        Me.lblwGesamtZins.Size = New System.Drawing.Size(90, 22)
        Me.lblwGesamtZins.Name = "lblwGesamtZins"
        Me.lblwGesamtZins.Text = ""
        Me.lblwGesamtZins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwGesamtZins)
        Me.Label22.Location = New System.Drawing.Point(412, 28)
        Me.Label22.Size = New System.Drawing.Size(90, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Kursgewinn"
        Me.GroupControl5.Controls.Add(Me.Label22)
        Me.lblwKursgewinn.Location = New System.Drawing.Point(508, 28)
        Me.lblwKursgewinn.Size = New System.Drawing.Size(80, 22)
        Me.lblwKursgewinn.Name = "lblwKursgewinn"
        Me.lblwKursgewinn.Text = ""
        Me.lblwKursgewinn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwKursgewinn)
        Me.lblwKursgewinnAktuell.Location = New System.Drawing.Point(594, 28)
        Me.lblwKursgewinnAktuell.Size = New System.Drawing.Size(80, 22)
        Me.lblwKursgewinnAktuell.Name = "lblwKursgewinnAktuell"
        Me.lblwKursgewinnAktuell.Text = ""
        Me.lblwKursgewinnAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwKursgewinnAktuell)
        Me.Label15.Location = New System.Drawing.Point(8, 50)
        Me.Label15.Size = New System.Drawing.Size(90, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Rückzahlung"
        Me.GroupControl5.Controls.Add(Me.Label15)
        Me.lblwEndstand.Location = New System.Drawing.Point(104, 50)
        Me.lblwEndstand.Size = New System.Drawing.Size(90, 22)
        Me.lblwEndstand.Name = "lblwEndstand"
        Me.lblwEndstand.Text = ""
        Me.lblwEndstand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwEndstand)
        Me.Label21.Location = New System.Drawing.Point(200, 50)
        Me.Label21.Size = New System.Drawing.Size(110, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "ohne Stückzins"
        Me.GroupControl5.Controls.Add(Me.Label21)
        Me.lblwZinsGesamtoStZi.Location = New System.Drawing.Point(316, 50)
        Me.lblwZinsGesamtoStZi.Size = New System.Drawing.Size(90, 22)
        Me.lblwZinsGesamtoStZi.Name = "lblwZinsGesamtoStZi"
        Me.lblwZinsGesamtoStZi.Text = ""
        Me.lblwZinsGesamtoStZi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwZinsGesamtoStZi)
        Me.Label23.Location = New System.Drawing.Point(412, 50)
        Me.Label23.Size = New System.Drawing.Size(90, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Steuern max."
        Me.GroupControl5.Controls.Add(Me.Label23)
        Me.lblwSteuernMax.Location = New System.Drawing.Point(508, 50)
        Me.lblwSteuernMax.Size = New System.Drawing.Size(80, 22)
        Me.lblwSteuernMax.Name = "lblwSteuernMax"
        Me.lblwSteuernMax.Text = ""
        Me.lblwSteuernMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwSteuernMax)
        Me.lblwSteuernMaxAktuell.Location = New System.Drawing.Point(594, 50)
        Me.lblwSteuernMaxAktuell.Size = New System.Drawing.Size(80, 22)
        Me.lblwSteuernMaxAktuell.Name = "lblwSteuernMaxAktuell"
        Me.lblwSteuernMaxAktuell.Text = ""
        Me.lblwSteuernMaxAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwSteuernMaxAktuell)
        Me.Label25.Location = New System.Drawing.Point(8, 72)
        Me.Label25.Size = New System.Drawing.Size(90, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "gesamt / heute"
        Me.GroupControl5.Controls.Add(Me.Label25)
        Me.Label18.Location = New System.Drawing.Point(200, 72)
        Me.Label18.Size = New System.Drawing.Size(110, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Zinsen bis heute"
        Me.GroupControl5.Controls.Add(Me.Label18)
        Me.lblwZinsBisHeute.Location = New System.Drawing.Point(316, 72)
        Me.lblwZinsBisHeute.Size = New System.Drawing.Size(90, 22)
        Me.lblwZinsBisHeute.Name = "lblwZinsBisHeute"
        Me.lblwZinsBisHeute.Text = ""
        Me.lblwZinsBisHeute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.lblwZinsBisHeute)
        Me.Label24.Location = New System.Drawing.Point(412, 72)
        Me.Label24.Size = New System.Drawing.Size(90, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Ertrag"
        Me.GroupControl5.Controls.Add(Me.Label24)
        Me.LblwErtrag.Location = New System.Drawing.Point(508, 72)
        Me.LblwErtrag.Size = New System.Drawing.Size(80, 22)
        Me.LblwErtrag.Name = "LblwErtrag"
        Me.LblwErtrag.Text = ""
        Me.LblwErtrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.LblwErtrag)
        Me.LblwErtragAktuell.Location = New System.Drawing.Point(594, 72)
        Me.LblwErtragAktuell.Size = New System.Drawing.Size(80, 22)
        Me.LblwErtragAktuell.Name = "LblwErtragAktuell"
        Me.LblwErtragAktuell.Text = ""
        Me.LblwErtragAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupControl5.Controls.Add(Me.LblwErtragAktuell)
        Me.PanelDiaZP.Location = New System.Drawing.Point(0, 0)
        Me.PanelDiaZP.Name = "PanelDiaZP"
        Me.PanelDiaZP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageZPChart.Controls.Add(Me.PanelDiaZP)
        Me.but_Hilfe.Location = New System.Drawing.Point(6, 604)
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 25)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.TabIndex = 30
        Me.Controls.Add(Me.but_Hilfe)
        Me.but_zurueck.Location = New System.Drawing.Point(72, 604)
        Me.but_zurueck.Size = New System.Drawing.Size(34, 25)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Text = "<"
        Me.but_zurueck.TabIndex = 31
        Me.Controls.Add(Me.but_zurueck)
        Me.but_weiter.Location = New System.Drawing.Point(112, 604)
        Me.but_weiter.Size = New System.Drawing.Size(34, 25)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Text = ">"
        Me.but_weiter.TabIndex = 32
        Me.Controls.Add(Me.but_weiter)
        Me.but_berechnen.Location = New System.Drawing.Point(152, 604)
        Me.but_berechnen.Size = New System.Drawing.Size(80, 25)
        Me.but_berechnen.Name = "but_berechnen"
        Me.but_berechnen.Text = "berechnen"
        Me.but_berechnen.TabIndex = 33
        Me.Controls.Add(Me.but_berechnen)
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(238, 604)
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(80, 25)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Text = "ausbuchen"
        Me.but_KontoAufloesen.TabIndex = 34
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.but_loeschen.Location = New System.Drawing.Point(324, 604)
        Me.but_loeschen.Size = New System.Drawing.Size(70, 25)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Text = "löschen"
        Me.but_loeschen.TabIndex = 35
        Me.Controls.Add(Me.but_loeschen)
        Me.but_speichern.Location = New System.Drawing.Point(516, 604)
        Me.but_speichern.Size = New System.Drawing.Size(80, 25)
        Me.but_speichern.Name = "but_speichern"
        Me.but_speichern.Text = "speichern"
        Me.but_speichern.TabIndex = 36
        Me.Controls.Add(Me.but_speichern)
        Me.but_ok.Location = New System.Drawing.Point(602, 604)
        Me.but_ok.Size = New System.Drawing.Size(80, 25)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Text = "OK"
        Me.but_ok.TabIndex = 37
        Me.Controls.Add(Me.but_ok)
        Me.but_abbrechen.Location = New System.Drawing.Point(688, 604)
        Me.but_abbrechen.Size = New System.Drawing.Size(80, 25)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Text = "Abbrechen"
        Me.but_abbrechen.TabIndex = 38
        Me.Controls.Add(Me.but_abbrechen)
        Me.AcceptButton = Me.but_ok
        Me.CancelButton = Me.but_abbrechen
        'Form_Sparbrief
        Me.ClientSize = New System.Drawing.Size(780, 636)
        Me.Name = "Form_Sparbrief"
        Me.Text = "Sparbrief"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub

End Class
