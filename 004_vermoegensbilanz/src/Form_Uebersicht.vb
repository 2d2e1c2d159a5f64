' Builds an overview form that shows assets versus liabilities, regular and variable monthly
' income and expenses, the current month's household-book totals, upcoming appointments and an
' optional logo. Load runs Individuell for the logo and caption, then NeuEinlesen. NeuEinlesen
' first fills the class-level sums through Summen_ermitteln, and the chart, label and tooltip
' routines then read those fields. Charts_anpassen can give the VV and EA charts a common Y-axis
' maximum, and the menu item and a chart double-click both toggle it.
Imports System.IO
Imports System.Drawing.Imaging
Imports DevExpress.XtraCharts
Imports System.Data.OleDb


Public Class Form_Uebersicht

#Region "Deklarationen"

    ''' <summary>
    ''' Asset and liability totals: zeroed in Summen_ermitteln, handed to Get_VVSummen, then charted
    ''' in ChartVV and printed in Auswertungen.
    ''' </summary>
    Dim sumVerm, sumVerb As Double
    ''' <summary>
    ''' Monthly amounts, each being a yearly sum divided by 12: total income and expenses plus the
    ''' variable share of each, which ChartEA and Auswertungen subtract to get the regular part.
    ''' </summary>
    Dim sumEin, sumAus, sumEinVar, sumAusVar As Decimal
    ''' <summary>
    ''' Current state of the shared Y-axis toggle; MI_Anpassen.Checked mirrors it.
    ''' </summary>
    Dim Y_EAVV_Anpassen As Boolean
    ''' <summary>
    ''' Copied from MainForm's household-book nav group visibility; ChartHH and
    ''' EinAusHaushaltsbuchDiesenMonatErmitteln return early when it is False.
    ''' </summary>
    Dim HH_anzeigen As Boolean


#End Region
#Region "Ereignisdeklarationen"

    ''' <summary>
    ''' The logo and caption are set before the data is loaded and charted.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Individuell()
        NeuEinlesen()

    End Sub

    Private Sub Form_Uebersicht_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PanelAuswInnen.Visible = True
    End Sub

    Private Sub Form_Uebersicht_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Releases the bitmap copy that Individuell may have assigned to the panel.
        If PanelVertriebsPartner.BackgroundImage IsNot Nothing Then PanelVertriebsPartner.BackgroundImage.Dispose()
    End Sub

    ''' <summary>
    ''' Shared by both charts. For the EA arguments it builds a breakdown from the first point of
    ''' each named series, and any other argument shows just its name; any exception, for example
    ''' from a missing series or point, hides the hint instead.
    ''' </summary>
    Private Sub chartControl1_ObjectHotTracked(ByVal sender As Object, ByVal e As HotTrackEventArgs) Handles ChartControlVV.ObjectHotTracked, ChartControlEA.ObjectHotTracked
        Dim point As SeriesPoint = TryCast(e.AdditionalObject, SeriesPoint)
        Try
            If point IsNot Nothing Then
                Dim content As String = point.Argument.ToString()

                If point.Argument = "Einnahmen" Then
                    content = "Einnahmen" & vbNewLine & _
                    "regelm.: " & FormatNumber((ChartControlEA.Series("EinReg").Points(0).Values(0)), -1) & vbNewLine & _
                    "variabel: " & FormatNumber((ChartControlEA.Series("EinVar").Points(0).Values(0)), -1) & vbNewLine & _
                    "gesamt: " & FormatNumber((ChartControlEA.Series("EinReg").Points(0).Values(0) + _
                                               ChartControlEA.Series("EinVar").Points(0).Values(0)), -1)
                End If
                If point.Argument = "Ausgaben" Then
                    content = "Ausgaben" & vbNewLine & _
                    "regelm.: " & FormatNumber((ChartControlEA.Series("AusReg").Points(0).Values(0)), -1) & vbNewLine & _
                    "variabel: " & FormatNumber((ChartControlEA.Series("AusVar").Points(0).Values(0)), -1) & vbNewLine & _
                    "gesamt: " & FormatNumber((ChartControlEA.Series("AusReg").Points(0).Values(0) + _
                                               ChartControlEA.Series("AusVar").Points(0).Values(0)), -1)
                End If
                ToolTipController1.ShowHint(content)
            Else
                ToolTipController1.HideHint()
            End If
        Catch ex As Exception
            ToolTipController1.HideHint()
        End Try

    End Sub

    Private Sub MI_Anpassen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                              Handles MI_Anpassen.Click
        ' Flips the flag, the menu check mark and the axis mode together, so a later double-click
        ' continues from the same state.
        If Y_EAVV_Anpassen = False Then
            Y_EAVV_Anpassen = True
            MI_Anpassen.Checked = True
            Call Charts_anpassen(True)
        Else
            Y_EAVV_Anpassen = False
            MI_Anpassen.Checked = False
            Call Charts_anpassen(False)
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as MI_Anpassen_Click, so menu and double-click stay consistent with each other.
    ''' </summary>
    Private Sub ChartControlEA_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles ChartControlVV.MouseDoubleClick, ChartControlEA.MouseDoubleClick
        If Y_EAVV_Anpassen = False Then
            Y_EAVV_Anpassen = True
            MI_Anpassen.Checked = True
            Call Charts_anpassen(True)
        Else
            Y_EAVV_Anpassen = False
            MI_Anpassen.Checked = False
            Call Charts_anpassen(False)
        End If
    End Sub

#End Region
#Region "Neu-einlesen"
    Private Sub Individuell()
        '// Logo

        Dim UebersichtUebs
        Dim LogoAnzeigen

        ' Bitwise test of the PrFunc.prof flag in Funktion; either branch clears the logo first.
        If Funktion And PrFunc.prof Then
            ' Both values come from the same Daten row: its text becomes the caption, and its
            ' number decides whether the logo is shown.
            UebersichtUebs = DB_Scalar("SELECT txt_Text FROM Daten WHERE int_lfdNr=69", oDB.Conn)
            LogoAnzeigen = DB_Scalar("SELECT lon_Zahl From Daten WHere int_lfdNr=69", oDB.Conn)
            If UebersichtUebs IsNot Nothing Then
                Label8.Text = UebersichtUebs.ToString
            Else
                Label8.Text = ""
            End If
            PanelVertriebsPartner.BackgroundImage = Nothing
            PanelVertriebsPartner.Cursor = Cursors.Default


            ' IsNumeric guards the comparison against a null or non-numeric result; only the value
            ' -1 loads the logo.
            If IsNumeric(LogoAnzeigen) AndAlso LogoAnzeigen = -1 Then
                Dim LogoExistiert As Boolean = False
                LogoExistiert = System.IO.File.Exists(Path.Combine(oDBank.DBPfad, "logo.bld"))
                If LogoExistiert = True Then
                    ' The bitmap is copied and the file-backed one is disposed at End Using, so
                    ' the form does not hold logo.bld open.
                    Using LogoDatei As New Bitmap(Path.Combine(oDBank.DBPfad, "logo.bld"))
                        PanelVertriebsPartner.BackgroundImage = New Bitmap(LogoDatei)
                    End Using
                    PanelVertriebsPartner.Cursor = Cursors.Default
                End If
            End If
        Else
            Select Case Vertriebspartner
                Case VtP.kein
                    LabelVertrPText.Text = ""
                    PanelVertriebsPartner.BackgroundImage = Nothing

                Case Else
                    LabelVertrPText.Text = ""
                    PanelVertriebsPartner.BackgroundImage = Nothing
            End Select
        End If
    End Sub

    Sub NeuEinlesen()
        ' Paints a vertical gradient (angle 90) on PanelAO from the lighter to the darker blue.
        M_Prog.SetGradientToPanel(PanelAO, Color.FromArgb(&H5C, &H87, &HCF), Color.FromArgb(&H10, &H43, &H9D), 90)
        ' HH_anzeigen must be set before ChartHH runs, because ChartHH and the household query
        ' read it.
        HH_anzeigen = MainForm.NavBarGroupHH.Visible
        If HH_anzeigen = False Then LabelUebsHH.Text = ""
        ChartControlHH.Visible = HH_anzeigen
        ' Summen_ermitteln must run first, because ChartVV, ChartEA and Auswertungen only read the
        ' fields it fills.
        Call Summen_ermitteln()
        Call ChartVV()
        Call ChartEA()
        Call ChartHH()
        Call Termine_aktualisieren()
        ' Resets both charts to automatic Y ranges after reloading, but leaves Y_EAVV_Anpassen and
        ' the menu check unchanged.
        Call Charts_anpassen(False)
        Call Auswertungen()
        ' With the vea flag set, the asset chart is replaced by LabelVV, and Auswertungen also
        ' omits the asset lines.
        If Funktion And PrFunc.vea Then
            LabelVV.Visible = True
            LabelVV.Dock = DockStyle.Fill
            ChartControlVV.Visible = False
        Else
            LabelVV.Visible = False
            ChartControlVV.Visible = True
            ChartControlVV.Dock = DockStyle.Fill
        End If
    End Sub

    Private Sub Summen_ermitteln()
        Dim SQL As String = ""
        Dim FN As Byte

        Try
            ' The totals are zeroed so that a failure inside the Try leaves 0 rather than values
            ' from an earlier load.
            sumVerb = 0
            sumVerm = 0
            Dim v As New Class_VermVerb
            v.Aus_DB_fuellen(True)
            FN = 0
            v.Get_VVSummen(sumVerm, sumVerb, False, FN)
            v = Nothing
        Catch ex As Exception
            Fehler(ex, "Form Main, Charts_aktualisieren")
        End Try

        ' The wae_jahrNetto column summed below is prepared first by one of the two Class_EinAus
        ' routines, chosen by EinAusZASTAbzug.
        If EinAusZASTAbzug Then
            Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
        Else
            Class_EinAus.Setze_jahrNettoWieBrutto()
        End If

        ' jetzt die Summen berechnen
        Try
            ' Sums entries that are active today, meaning a start date that is null or not after
            ' today and an end date that is null or not before today, for the current IDKunde. SUM
            ' over no rows returns NULL, which is handled as 0.
            SQL = " Select sum(wae_jahrNetto) FROM EinAus" & _
                " Where JN__EinAus = True " & " And (Dat_Ab <= " & DatumInSQL(Today) & " OR Dat_Ab IS Null)" & _
                " And (Dat_Bis >= " & DatumInSQL(Today) & " OR Dat_Bis IS NULL)" & _
                " And (ID__idKunde={Guid {" & IDKunde.ToString & "}})"
            Dim ausgabeRegulaer As Object = DB_Scalar(SQL, oDB.Conn)
            If ausgabeRegulaer Is System.DBNull.Value Then
                sumEin = 0
            Else
                ' The yearly sum is turned into a monthly figure, for example 24000 becomes 2000.
                sumEin = System.Convert.ToDouble(ausgabeRegulaer)
                sumEin = sumEin / 12
            End If

            SQL = "Select sum(wae_jahrNetto) FROM EinAus" & _
                " Where JN__EinAus = False " & " And (Dat_Ab <= " & DatumInSQL(Today) & " OR Dat_Ab IS Null)" & _
                " And (Dat_Bis >= " & DatumInSQL(Today) & " OR Dat_Bis IS NULL)" & _
                " And (ID__idKunde={Guid {" & IDKunde.ToString & "}})"
            Dim einnahmeRegulaer As Object = DB_Scalar(SQL, oDB.Conn)
            If einnahmeRegulaer Is System.DBNull.Value Then
                sumAus = 0
            Else
                sumAus = System.Convert.ToDouble(einnahmeRegulaer)
                sumAus = sumAus / 12
            End If
        Catch ex As Exception
            Fehler(ex, "Form Main, Charts_aktualisieren")
        End Try

        Try
            ' Same filter as above, plus JN__VARIABEL = True, so each variable sum is a subset of
            ' the matching total and subtracting it gives the regular part.
            SQL = "  Select sum(wae_jahrNetto) FROM EinAus" & _
                " Where JN__EinAus = True " & " And JN__VARIABEL = True " & _
                " And (Dat_Ab <= " & DatumInSQL(Today) & " OR Dat_Ab IS Null)" & _
                " And (Dat_Bis >= " & DatumInSQL(Today) & " OR Dat_Bis IS NULL)" & _
                " And (ID__idKunde={Guid {" & IDKunde.ToString & "}})"
            Dim ausgabeVar As Object = DB_Scalar(SQL, oDB.Conn)
            If ausgabeVar Is System.DBNull.Value Then
                sumEinVar = 0
            Else
                sumEinVar = System.Convert.ToDouble(ausgabeVar)
                sumEinVar = sumEinVar / 12
            End If

            SQL = "  Select sum(wae_jahrNetto) FROM EinAus" & _
                " Where JN__EinAus = False " & _
                " And   (JN__VARIABEL = True) " & _
                " And   (Dat_Ab <= " & DatumInSQL(Today) & " OR Dat_Ab IS Null)" & _
                " And   (Dat_Bis >= " & DatumInSQL(Today) & " OR Dat_Bis IS NULL)" & _
                " And   (ID__idKunde={Guid {" & IDKunde.ToString & "}})"
            Dim einnahmeVar As Object = DB_Scalar(SQL, oDB.Conn)
            If einnahmeVar Is System.DBNull.Value Then
                sumAusVar = 0
            Else
                sumAusVar = System.Convert.ToDouble(einnahmeVar)
                sumAusVar = sumAusVar / 12
            End If
        Catch ex As Exception
            Fehler(ex, "Form Main, Charts_aktualisieren 2")
        End Try
    End Sub

    Public Sub ChartVV()
        Dim Verm(0) As Double
        Dim Verb(0) As Double
        Verm(0) = sumVerm
        Verb(0) = sumVerb

        With ChartControlVV
            .Series(0).Points.Clear()
            .Series(1).Points.Clear()
            .Series(0).Points.Add(New SeriesPoint("Vermögen", Verm))
            .Series(1).Points.Add(New SeriesPoint("Verbindlichkeiten", Verb))
        End With
    End Sub

    Public Sub ChartEA()
        Dim EinNo(0) As Double
        Dim AusNo(0) As Double
        Dim EinJa(0) As Double
        Dim AusJa(0) As Double

        ' Example: sumEin 2000 with sumEinVar 500 charts 1500 as regular and 500 as variable
        ' income.
        EinNo(0) = CDbl(sumEin - sumEinVar)
        AusNo(0) = CDbl(sumAus - sumAusVar)
        EinJa(0) = CDbl(sumEinVar)
        AusJa(0) = CDbl(sumAusVar)

        With ChartControlEA
            .Series(0).Points.Clear()
            .Series(1).Points.Clear()
            .Series(2).Points.Clear()
            .Series(3).Points.Clear()

            ' Series 0 and 1 share the argument Einnahmen, and series 2 and 3 share Ausgaben, so
            ' each pair is drawn together as regular plus variable.
            .Series(0).Points.Add(New SeriesPoint("Einnahmen", EinNo))
            .Series(1).Points.Add(New SeriesPoint("Einnahmen", EinJa))
            .Series(2).Points.Add(New SeriesPoint("Ausgaben", AusNo))
            .Series(3).Points.Add(New SeriesPoint("Ausgaben", AusJa))
        End With
    End Sub

    Public Sub ChartHH()
        If HH_anzeigen = False Then Exit Sub
        ' The title shows the current month name in the current culture, followed by the year.
        ChartControlHH.Titles(0).Text = Today.ToString("MMMM") & " " & Today.Year.ToString

        '// Diagramm-Notizbucheinträge
        Dim NBEinnahme(0), NBAusgabe(0) As Double

        ' Array elements are passed to the Decimal ByRef parameters and receive the month's sums.
        EinAusHaushaltsbuchDiesenMonatErmitteln(NBEinnahme(0), NBAusgabe(0))

        ' When there are no entries in either direction, the chart is hidden instead of drawing
        ' two zero points.
        If NBEinnahme(0) = 0 And NBAusgabe(0) = 0 Then
            ChartControlHH.Visible = False
            Exit Sub
        Else
            ChartControlHH.Series(0).Points.Clear()
            ChartControlHH.Series(0).Points.Add(New SeriesPoint("Einnahmen", NBEinnahme))
            ChartControlHH.Series(0).Points.Add(New SeriesPoint("Ausgaben", NBAusgabe))
        End If

    End Sub

    Public Sub Charts_anpassen(ByVal Anpassen As Boolean)
        ' Both diagrams are cast to XYDiagram, and the cast throws if either chart uses another
        ' diagram type.
        Dim DiaVV As XYDiagram = CType(ChartControlVV.Diagram, XYDiagram)
        Dim DiaEA As XYDiagram = CType(ChartControlEA.Diagram, XYDiagram)

        If Anpassen = True Then
            ' The larger current maximum wins. For example, with VV at 50000 and EA at 3000, both
            ' axes are fixed at 50000, so the bar heights become comparable.
            If DiaVV.AxisY.Range.MaxValue >= DiaEA.AxisY.Range.MaxValue _
            Then
                DiaVV.AxisY.Range.Auto = False
                DiaEA.AxisY.Range.Auto = False
                DiaEA.AxisY.Range.MaxValue = DiaVV.AxisY.Range.MaxValue
            Else
                DiaVV.AxisY.Range.Auto = False
                DiaEA.AxisY.Range.Auto = False
                DiaVV.AxisY.Range.MaxValue = DiaEA.AxisY.Range.MaxValue
            End If
        Else
            DiaVV.AxisY.Range.Auto = True
            DiaEA.AxisY.Range.Auto = True
        End If
    End Sub
#End Region
#Region "Auswertungen"
    Private Sub Auswertungen()

        Lbl_Auswertungen.BorderStyle = BorderStyle.None
        Lbl_AuswertungenB.BorderStyle = BorderStyle.None

        ' The two labels are built line by line in parallel, with captions in Lbl_Auswertungen and
        ' values in Lbl_AuswertungenB, so any added or removed line must be matched in both to
        ' keep them aligned.
        Lbl_Auswertungen.Text = vbNewLine
        If (Funktion And PrFunc.vea) = 0 Then

            Lbl_Auswertungen.Text &= "Gesamtvermögen:" & vbNewLine
            Lbl_Auswertungen.Text &= "Gesamtverbindlichkeiten:" & vbNewLine
            Lbl_Auswertungen.Text &= "Nettovermögen:" & vbNewLine & vbNewLine & vbNewLine

        End If
        Lbl_Auswertungen.Text &= "regelmäßige" & vbNewLine
        Lbl_Auswertungen.Text &= "- Einnahmen:" & vbNewLine
        Lbl_Auswertungen.Text &= "- Ausgaben:" & vbNewLine & vbNewLine
        Lbl_Auswertungen.Text &= "Es verbleiben:" & vbNewLine & vbNewLine
        Lbl_Auswertungen.Text &= ""
        Lbl_Auswertungen.Text &= "variable " & vbNewLine
        Lbl_Auswertungen.Text &= "- Einnahmen: " & vbNewLine
        Lbl_Auswertungen.Text &= "- Ausgaben: " & vbNewLine & vbNewLine
        Lbl_Auswertungen.Text &= "Es verbleiben: " & vbNewLine & vbNewLine

        Lbl_AuswertungenB.Text = vbNewLine
        If (Funktion And PrFunc.vea) = 0 Then
            Lbl_AuswertungenB.Text &= FormatNumber(sumVerm) & vbNewLine
            Lbl_AuswertungenB.Text &= FormatNumber(sumVerb) & vbNewLine
            Lbl_AuswertungenB.Text &= FormatNumber(sumVerm - sumVerb) & vbNewLine & vbNewLine & vbNewLine
        End If
        ' The empty line lines up with the caption regelmäßige.
        Lbl_AuswertungenB.Text &= vbNewLine
        ' Example: sumEin 2000 and sumEinVar 500 with sumAus 1200 and sumAusVar 200 show 1500 and
        ' 1000, leaving 500.
        Lbl_AuswertungenB.Text &= FormatNumber(sumEin - sumEinVar) & vbNewLine
        Lbl_AuswertungenB.Text &= FormatNumber(sumAus - sumAusVar) & vbNewLine & vbNewLine
        Lbl_AuswertungenB.Text &= FormatNumber((sumEin - sumEinVar) - (sumAus - sumAusVar)) & vbNewLine & vbNewLine
        ' The empty line lines up with the caption variable.
        Lbl_AuswertungenB.Text &= vbNewLine
        Lbl_AuswertungenB.Text &= FormatNumber(sumEinVar) & vbNewLine
        Lbl_AuswertungenB.Text &= FormatNumber(sumAusVar) & vbNewLine & vbNewLine
        ' The last remainder is total income minus total expenses, 800 in the example above, not
        ' the difference of the variable amounts alone.
        Lbl_AuswertungenB.Text &= FormatNumber(sumEin - sumAus) & vbNewLine & vbNewLine


    End Sub
#End Region

#Region "Termine"
    Private Sub Termine_aktualisieren()
        ' The appointment text for the main window comes from Class_Termine, which is created with
        ' False.
        Dim at As New Class_Termine(False)

        LabelTermine.Text = at.GetTerminfuerMainFenster
        at = Nothing

    End Sub
#End Region

#Region "Haushaltsbuch"
    Private Sub EinAusHaushaltsbuchDiesenMonatErmitteln(ByRef Einnahmen As Decimal, ByRef Ausgaben As Decimal)
        Dim SQL As String
        ' Returns without touching the ByRef arguments, so the caller keeps its initial values.
        If HH_anzeigen = False Then Exit Sub
        Dim oTable As DataTable
        Dim zahl As Object

        oTable = New DataTable("Ausgaben")

        Try
            ' The month range runs from day 1 to day 0 of the next month, which DateSerial
            ' resolves to the last day of this month; in December, month 13 rolls over into
            ' January of the next year.
            SQL = "SELECT SUM(wae_Betrag) FROM EinAusUnreg " & _
                  " WHERE (jn__EinAus=true) " & _
                  " AND   (ID__idKunde={Guid {" & IDKunde.ToString & "}}) " & _
                  " AND   (dat_Datum BETWEEN " & DatumInSQL(DateSerial(Today.Year, Today.Month, 1)) & _
                  " AND " & _
                  DatumInSQL(DateSerial(Today.Year, Today.Month + 1, 0)) & ")"

            zahl = DB_Scalar(SQL, oDB.Conn)
            ' A NULL sum for a month with no entries fails IsNumeric and becomes 0.
            If IsNumeric(zahl) = True Then
                Einnahmen = CDec(zahl)
            Else
                Einnahmen = 0
            End If

            SQL = "SELECT SUM(wae_Betrag) " & _
                  " FROM EinAusUnreg " & _
                  " WHERE (jn__EinAus=false) " & _
                  " AND   (ID__idKunde={Guid {" & IDKunde.ToString & "}}) " & _
                  " AND   (dat_Datum BETWEEN " & DatumInSQL(DateSerial(Today.Year, Today.Month, 1)) & _
                  " AND " & _
                  DatumInSQL(DateSerial(Today.Year, Today.Month + 1, 0)) & ")"
            zahl = DB_Scalar(SQL, oDB.Conn)
            If IsNumeric(zahl) = True Then
                Ausgaben = CDec(zahl)
            Else
                Ausgaben = 0
            End If

        Catch ex As OleDb.OleDbException
            Fehler(ex)
        Catch ex As Exception
            Fehler(ex)
        End Try
    End Sub

#End Region
End Class
