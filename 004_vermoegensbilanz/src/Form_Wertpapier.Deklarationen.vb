' Holds the fields and constructor of a Windows form for shares, funds and bonds, plus a routine
' that loads default stop values. The constructor first builds the controls, then has the
' Class_Fenster helper start the form, styles the header label and tab pages, and adapts the
' layout to small screens. StandardStops_setzen reads six stop entries from the Daten table and
' writes each into its text box, leaving a box unchanged when the stored number is null.
Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"
    Private FormNr As Byte = 14

    Public Start As Boolean = True
    Public StartDivRechnen As Boolean = True

    Private oKurse As New Class_Kurse
    Private oForm As New Class_Fenster(Me)
    Public oWertpapier As New Class_Wertpapier
    Public bListenLaden As Boolean = False
    Private ActionTODO As Byte = 0
    Public bWPArt As Byte = 0

    Private fWPDaten As New Form_Wertpapierdaten()


    Private tr1 As Integer = 0
    Private tr2 As Integer = 0
    Private tr3 As Integer = 0

    Private AllColumns As Integer = 0

    Private KaufVerkaufAnzeigeKurs As Boolean = False
    Private KaufVerkaufAnzeigeWert As Boolean = True
    Private KaufVerkaufAnzeigeWaehrung As Boolean = False
    Private KaufVerkaufAnzeigeGV As Boolean = False
    Private KaufVerkaufAnzeigeStueck As Boolean = False

    Private jnDiaErstAufruf As Boolean = True

    Dim printingSystem1 As DevExpress.XtraPrinting.PrintingSystem = New DevExpress.XtraPrinting.PrintingSystem()
    Dim printableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink()
#End Region

    Public Sub New()
        Dim tabPage As System.Windows.Forms.TabPage

        InitializeComponent()

        oForm.FormStarten()
        Me.Text = " Aktie/Fonds/Anleihen"
        Lbl_Uebs.Text = ""
        M_Prog.SetGradientToLabel(Lbl_Uebs, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        Lbl_Uebs.ForeColor = Color.White
        LabelfifoBalken1.Left = 0
        LabelfifoBalken2.Left = 0
        LabelfifoBalken3.Left = 0

        ' Every tab page except TabPage_KVE_Liste gets a WhiteSmoke background; that one keeps the
        ' color it already has.
        For Each tabPage In TabControl1.TabPages
            If tabPage.Name <> "TabPage_KVE_Liste" Then tabPage.BackColor = Color.WhiteSmoke
        Next

        ' The two report design buttons are visible only when M_Prog.Entwicklung is True.
        But_ReportDesign.Visible = M_Prog.Entwicklung
        But_RepDesign.Visible = M_Prog.Entwicklung

        ' When the form is taller than the primary screen's working area, the settings panel is
        ' narrowed to 116 before ForSmallScreens(True) adjusts the rest of the layout.
        If Me.Height > Screen.PrimaryScreen.WorkingArea.Height Then PanelEinstlg.Width = 116
        oForm.ForSmallScreens(True)
        labelGesperrtBis.Text = ""
    End Sub

    Private Sub StandardStops_setzen()
        Dim rows() As DataRow
        Dim tabelle As New Class_DBTabelle("Daten", M_Prog.oDB.Conn)
        ' The bounds 6 and 13 are exclusive, so only rows 7 to 12 are loaded; each lookup below
        ' reads rows(0) and so needs its txt_text entry to be among them.
        tabelle.DT_aus_DB_fuellen("Select * from Daten Where int_lfdNr > 6 AND int_lfdNr < 13", False)

        rows = tabelle.Get_DT.Select("txt_text = 'StopPKurs'")
        ' lon_Zahl holds hundredths, so a stored 250 becomes 2.5 before FormatNumber formats it
        ' for the text box.
        If rows(0)("lon_Zahl") IsNot DBNull.Value Then txtwStopPKurs.Text = FormatNumber(rows(0)("lon_Zahl") / 100)

        rows = tabelle.Get_DT.Select("txt_text = 'StopPProzent'")
        If rows(0)("lon_Zahl") IsNot DBNull.Value Then txtpStopPProzent.Text = FormatNumber(rows(0)("lon_Zahl") / 100)

        rows = tabelle.Get_DT.Select("txt_text = 'StopPGewinn'")
        If rows(0)("lon_Zahl") IsNot DBNull.Value Then txtwStopPGewinn.Text = FormatNumber(rows(0)("lon_Zahl") / 100)

        rows = tabelle.Get_DT.Select("txt_text = 'StopMKurs'")
        If rows(0)("lon_Zahl") IsNot DBNull.Value Then txtwStopMKurs.Text = FormatNumber(rows(0)("lon_Zahl") / 100)

        rows = tabelle.Get_DT.Select("txt_text = 'StopMProzent'")
        If rows(0)("lon_Zahl") IsNot DBNull.Value Then txtpStopMProzent.Text = FormatNumber(rows(0)("lon_Zahl") / 100)

        rows = tabelle.Get_DT.Select("txt_text = 'StopMGewinn'")
        If rows(0)("lon_Zahl") IsNot DBNull.Value Then txtwStopMGewinn.Text = FormatNumber(rows(0)("lon_Zahl") / 100)

        tabelle.Get_DT.Dispose()
        tabelle = Nothing
    End Sub
End Class
