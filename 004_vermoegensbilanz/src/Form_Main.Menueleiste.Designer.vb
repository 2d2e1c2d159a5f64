Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel_Lizenznehmer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Kunde As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammRegistrierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeAufrufenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Erfassungshilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_TechProgInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomepageAufrufenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswahlmenueRechtsTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswahlmenueAusblendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_PersDaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Einstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZugangspasswortSetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZugangspasswortLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripDropDownButton_HH As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripDropDownButton_Vtrg As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BilanzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VermögenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerbindlichkeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagrammeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnlagendiagrammToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenditeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SicherheitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerwendungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EinnahmenAusgabenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagrammeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JahresübersichtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KontoumsätzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinnAusKapitalvermögenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreistellungsaufträgeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
