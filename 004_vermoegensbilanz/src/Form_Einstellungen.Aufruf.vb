' Sets up and opens the settings form, adapting it to the feature bits in M_Prog.Funktion. The
' constructor styles the header panel, shows developer buttons only in development mode, and drops
' the company tab without the prof bit. Aufruf loads the data, strips admin tabs for prof users
' who are not admins, then shows the form and hides insurance and analysis controls for the dp and
' vea bits.
Imports System.Windows.Forms

Partial Public Class Form_Einstellungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays True until Aufruf has loaded the data and is about to show the form.
    ''' </summary>
    Public BoStart As Boolean = True
    Dim oForm As Class_Fenster = New Class_Fenster(Me)
    Dim noentry As Boolean = False
    Dim printingSystem1 As DevExpress.XtraPrinting.PrintingSystem = New DevExpress.XtraPrinting.PrintingSystem()
    Dim printableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink()

    Sub New()
        ' Der Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Call M_Prog.SetGradientToPanel(PanelUEBS, System.Drawing.Color.FromArgb(92, 135, 207), System.Drawing.Color.FromArgb(16, 67, 157), 90)
        But_dbloeschen.Visible = M_Prog.Entwicklung
        But_SQL.Visible = M_Prog.Entwicklung
        ' Feature bits are tested bitwise; a zero result means the prof bit is not set.
        If (M_Prog.Funktion And M_Prog.PrFunc.prof) = 0 Then
            TabControl1.TabPages.Remove(TP_ProfFirma)
        End If
    End Sub

    Public Sub Aufruf()

        ' Without a database name the database tab stays visible but disabled.
        If M_Prog.oDBank.DBName = "" Then TP_Datenbank.Enabled = False
        Call Daten_Laden()
        If (M_Prog.Funktion And M_Prog.PrFunc.prof) <> 0 And M_Prog.ActiveAdmin = False Then
            TabControl1.TabPages.Remove(TP_AllgEinstellungen)
            TabControl1.TabPages.Remove(TP_ProfFirma)
            TabControl1.TabPages.Remove(TabPageDaten)
            TabControl1.TabPages.Remove(TP_Datenbank)
            TabControl1.TabPages.Remove(TP_Registrierung)
            TabControl1.TabPages.Remove(TP_Pruefungen)
        End If
        If (M_Prog.Funktion And M_Prog.PrFunc.prof) = 0 Then
            Panel_Haushaltsbuch.Visible = False
            Panel_KopfFussEinzDiagramme.Visible = False
        End If
        BoStart = False
        Me.Show()
        ' With both dp and vea set, the analysis label and button are hidden twice.
        If (M_Prog.Funktion And M_Prog.PrFunc.dp) <> 0 Then
            PanelSeitenaufruf.Visible = False
            LabelControlVersicherungen.Visible = False
            but_VersicherungenRisiken.Visible = False
            but_VersicherungenZuO.Visible = False
            but_VersicherungenRisikoZuO.Visible = False
            LabelControlAnalyse.Visible = False
            but_AnalyseTextErfassen.Visible = False
        End If
        If (M_Prog.Funktion And M_Prog.PrFunc.vea) <> 0 Then
            LabelControlAnalyse.Visible = False
            but_AnalyseTextErfassen.Visible = False
        End If
    End Sub

End Class
