Partial Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

    Friend WithEvents rad_ACandle As System.Windows.Forms.RadioButton

    Friend WithEvents rad_AStock As System.Windows.Forms.RadioButton

    Friend WithEvents rad_ALinie As System.Windows.Forms.RadioButton

    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chk_2Series As System.Windows.Forms.CheckBox
    Friend WithEvents chk_KaufVerkaufAnzeige As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTipControllerWert As DevExpress.Utils.ToolTipController
    Friend WithEvents ContextMenuStrip_Chart As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MarkerPunkteAnzeigenTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_DruckExport As System.Windows.Forms.Button
    Friend WithEvents chk_UmsatzAnzeige As System.Windows.Forms.CheckBox
    Friend WithEvents But_ReportDesign As System.Windows.Forms.Button
    Friend WithEvents Label_Ertrag As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_ErtragBestand As System.Windows.Forms.Label
    Friend WithEvents lbl_GVKurs As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents label_stand2a As System.Windows.Forms.Label
    Friend WithEvents label_stand1a As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DevKurs_GV As System.Windows.Forms.Label
    Friend WithEvents Lbl_WPKurs_GV As System.Windows.Forms.Label
    Friend WithEvents lbl_GVProz As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents label_stand3a As System.Windows.Forms.Label
    Friend WithEvents label_stand2b As System.Windows.Forms.Label
    Friend WithEvents Label_Ertraege As System.Windows.Forms.Label
    Friend WithEvents Datum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Split As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
End Class
