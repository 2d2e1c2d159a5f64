Partial Class Form_Sparkonto
    Inherits System.Windows.Forms.Form


#Region " Vom Windows Form-Designer generierter Code "

    
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_KreditSicherheit As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtwKontostand As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblwHabenzins As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblwMonBetragHZi As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtpHabenzinssatz As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chk_ZASTimmer As System.Windows.Forms.CheckBox
    Friend WithEvents txtsMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents comiSicherheit As System.Windows.Forms.ComboBox
    Friend WithEvents but_InfoSicherheit As System.Windows.Forms.Button
    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Vertragsnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents but_weiter As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_zurueck As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents TxtdBis As System.Windows.Forms.TextBox
    Friend WithEvents but_InfoAbBis As System.Windows.Forms.Button
    Friend WithEvents LabelBis As System.Windows.Forms.Label
    Friend WithEvents LabelAb As System.Windows.Forms.Label
    Friend WithEvents TxtdAb As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents rad_KtoStandAkt As System.Windows.Forms.RadioButton
    Friend WithEvents rad_KtoStandDS As System.Windows.Forms.RadioButton
    Friend WithEvents but_InfoDSKontostand As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtwDSKtoStand As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumlKuendfrist As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumbKuendSperrfrist As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdKuendZum As System.Windows.Forms.TextBox
    Friend WithEvents txtdKuendAm As System.Windows.Forms.TextBox
    Friend WithEvents chk_MonatFrei As System.Windows.Forms.CheckBox
    Friend WithEvents txtwKuendBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents but_InfoKueSperrfrist As System.Windows.Forms.Button
    Friend WithEvents dtp_DatumKtoStand As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblwWertaktuell As System.Windows.Forms.Label

#End Region

End Class
