' Shows household-book income and expense totals as a bar chart covering about the past year, in
' one of three modes picked by radio buttons. Each loader asks Class_Haushaltsbuch to fill a table
' for a date range and a mode number, keeps the result in the shared field dT, clears Chart1 and
' resets it through Diagramm_Einrichten, then writes values and legends between OpenData and
' CloseData. The combined mode adds up the rows for each month itself through ErmittleBetrag,
' which reads dT, so that table must be loaded first. The check boxes change 3D, stacking and
' point labels on the current chart without reloading data.
Imports System.Globalization

Public Class Form_HHDiagramm

    Private oFen As New Class_Fenster(Me)
    Private oHH As New Class_Haushaltsbuch

    ''' <summary>
    ''' Holds the table from the last load; VB names are case-insensitive, so every dT in the
    ''' loaders and in ErmittleBetrag refers to this field.
    ''' </summary>
    Private dt As DataTable
    Private Von As Date
    Private Bis As Date = Today.Date
    ''' <summary>
    ''' Stays True until Load runs, so radio CheckedChanged events raised before that are ignored
    ''' and do not reload the chart.
    ''' </summary>
    Private start As Boolean = True

    Public Sub New()
        InitializeComponent()
        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    ''' <summary>
    ''' Loads the combined income and expense view before the form is shown, so that view is what
    ''' the form opens with.
    ''' </summary>
    Public Sub Aufruf()
        DiagrammDaten_Einlesen_EinAus()
        Me.Show()
    End Sub

    Private Sub Form_HHDiagramm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        start = False
    End Sub

    ''' <summary>
    ''' Sets the base chart settings after every ClearData; each loader then overrides stacking, 3D,
    ''' colours and labels for its mode.
    ''' </summary>
    Private Sub Diagramm_Einrichten()
        With Chart1
            .ToolBar = False
            .Gallery = SoftwareFX.ChartFX.[Lite].Gallery.Bar
            .Chart3D = False
            .Stacked = SoftwareFX.ChartFX.[Lite].Stacked.No
            .PointLabels = True
            .Grid = CType(1, SoftwareFX.ChartFX.[Lite].ChartGrid)
            .AxisY.Grid.Style = Drawing2D.DashStyle.Dot
            .Border = False
        End With
    End Sub

    Private Sub DiagrammDaten_Einlesen_Ausgaben()
        Dim i As Integer

        ' DateSerial rolls a month below 1 back into the previous year, so in March 2024 this
        ' becomes DateSerial(2024, -9, 1) = 1 Mar 2023, the first day of the same month a year
        ' earlier.
        oHH.DT_aus_DB_fuellen_DIAGRAMM(DateSerial(Today.Year, Today.Month - 12, 1), Today.Date, 2)
        dT = oHH.Get_DT_KAT
        Lbl_Uebs2.Text = "Ausgaben monatlich - unterteilt nach Kategorien"

        Chart1.ClearData(CType(67108864, SoftwareFX.ChartFX.[Lite].ClearDataFlag))
        Diagramm_Einrichten()
        chk_KatNeb.Visible = True

        With Chart1
            ' Checked means categories side by side, unchecked means stacked, matching
            ' chk_KatNeb_CheckedChanged.
            If chk_KatNeb.Checked Then
                .Stacked = SoftwareFX.ChartFX.[Lite].Stacked.No
            Else
                .Stacked = SoftwareFX.ChartFX.[Lite].Stacked.Normal
            End If
            .Series(0).Color = System.Drawing.Color.FromArgb(128, 177, 211)

            If chk_3D.Checked = True Then
                .Chart3D = True
            Else
                .Chart3D = False
            End If

            ' One series per table column except the first, which holds the month key passed to
            ' Monat.
            .OpenData(SoftwareFX.ChartFX.[Lite].COD.Values, dT.Columns.Count - 1, 1)

            For y As Integer = 0 To dT.Rows.Count - 1
                .Legend(y) = Monat(dT.Rows(y)(0))

                For x As Integer = 1 To dT.Columns.Count - 1
                    If Not IsDBNull(dT.Rows(y)(x)) Then
                        .Value(x - 1, y) = dT.Rows(y)(x)
                    Else
                        .Value(x - 1, y) = 0
                    End If
                Next
            Next

            For i = 1 To dT.Columns.Count - 1
                .SerLeg(i - 1) = dT.Columns(i).ColumnName
            Next

            .SerLegBox = True
            .CloseData(SoftwareFX.ChartFX.[Lite].COD.Values)

            .RecalcScale()

            ' Turns labels off and unchecks chk_Betraege so the check box matches the chart.
            Chart1.PointLabels = False
            chk_Betraege.Checked = False
        End With
    End Sub

    Private Sub DiagrammDaten_Einlesen_Einnahmen()
        Dim i As Integer

        oHH.DT_aus_DB_fuellen_DIAGRAMM(DateSerial(Today.Year, Today.Month - 12, 1), Today.Date, 1)
        dT = oHH.Get_DT_KAT
        Lbl_Uebs2.Text = "Einnahmen monatlich - unterteilt nach Kategorien"

        Chart1.ClearData(CType(67108864, SoftwareFX.ChartFX.[Lite].ClearDataFlag))
        Diagramm_Einrichten()
        chk_KatNeb.Visible = True

        With Chart1
            If chk_KatNeb.Checked Then
                .Stacked = SoftwareFX.ChartFX.[Lite].Stacked.No
            Else
                .Stacked = SoftwareFX.ChartFX.[Lite].Stacked.Normal
            End If
            .Series(0).Color = System.Drawing.Color.FromArgb(128, 177, 211)

            If chk_3D.Checked = True Then
                .Chart3D = True
            Else
                .Chart3D = False
            End If

            .OpenData(SoftwareFX.ChartFX.[Lite].COD.Values, dT.Columns.Count - 1, 1)

            For y As Integer = 0 To dT.Rows.Count - 1
                .Legend(y) = Monat(dT.Rows(y)(0))

                For x As Integer = 1 To dT.Columns.Count - 1
                    If Not IsDBNull(dT.Rows(y)(x)) Then
                        .Value(x - 1, y) = dT.Rows(y)(x)
                    End If
                Next
            Next

            For i = 1 To dT.Columns.Count - 1
                .SerLeg(i - 1) = dT.Columns(i).ColumnName
            Next

            .SerLegBox = True
            .CloseData(SoftwareFX.ChartFX.[Lite].COD.Values)

            .RecalcScale()

            Chart1.PointLabels = False
            chk_Betraege.Checked = False
        End With
    End Sub

    Private Sub DiagrammDaten_Einlesen_EinAus()
        Lbl_Uebs2.Text = "Einnahmen und Ausgaben monatlich"

        With Chart1
            ' Mode 3 fills the table with the columns that ErmittleBetrag filters and sums:
            ' wae_Betrag, dat_Datum and JN__EinAus.
            oHH.DT_aus_DB_fuellen_DIAGRAMM(DateSerial(Today.Year, Today.Month - 12, 1), Today.Date, 3)
            dT = oHH.Get_DT_KAT

            .ClearData(CType(67108864, SoftwareFX.ChartFX.[Lite].ClearDataFlag))
            Diagramm_Einrichten()

            .Stacked = SoftwareFX.ChartFX.[Lite].Stacked.No
            chk_KatNeb.Visible = False

            Chart1.Series(0).Color = System.Drawing.Color.Green
            Chart1.Series(1).Color = System.Drawing.Color.OrangeRed

            If chk_3D.Checked = True Then
                .Chart3D = True
            Else
                .Chart3D = False
            End If

            ' Two series (income, expenses) with 13 points: the current month and the 12 months
            ' before it.
            .OpenData(SoftwareFX.ChartFX.[Lite].COD.Values, 2, 13)

            Dim betrag As Double
            Dim datum As Date = Today
            ' Starting 12 months back and adding one month per pass, in March 2024 the points run
            ' from Mar 2023 to Mar 2024.
            datum = datum.AddMonths(-12)

            For i As Integer = 0 To 12
                betrag = ErmittleBetrag(datum, True)
                .Value(0, i) = betrag

                .Legend(i) = datum.ToString("MMM") & " " & datum.Year.ToString
                datum = datum.AddMonths(1)
            Next

            ' Reset so the expense series covers the same 13 months as the income series.
            datum = Today
            datum = datum.AddMonths(-12)

            For i As Integer = 0 To 12
                betrag = ErmittleBetrag(datum, False)
                .Value(1, i) = betrag

                datum = datum.AddMonths(1)
            Next

            .SerLeg(0) = "Einnahme"
            .SerLeg(1) = "Ausgabe"

            .SerLegBox = False
            .CloseData(SoftwareFX.ChartFX.[Lite].COD.Values)

            .RecalcScale()

            ' Raises chk_Betraege_CheckedChanged when the box was unchecked, turning point labels
            ' on again.
            chk_Betraege.Checked = True
        End With
    End Sub

    ''' <summary>
    ''' Sums wae_Betrag in dT for the calendar month containing Datum, income when Einn is True and
    ''' expenses otherwise. Both bounds are exclusive: for 15 Mar 2024, datVon is 29 Feb 2024 and
    ''' datBis is 1 Apr 2024, so the filter keeps dates after 2/29/2024 and before 4/1/2024.
    ''' </summary>
    Private Function ErmittleBetrag(ByVal Datum As Date, ByVal Einn As Boolean) As Double
        ' A DataTable expression expects #...# date literals in US month/day/year order, so the
        ' bounds are formatted with en-us whatever the current culture is.
        Dim ci As New CultureInfo("en-us")
        Dim datVon As Date = DateSerial(Year(Datum), Month(Datum), 1)
        datVon = datVon.AddDays(-1)
        ' Day 0 of the following month is the last day of Datum's month; adding one day gives the
        ' first day of the next month.
        Dim datBis As Date = DateSerial(Year(Datum), Month(Datum) + 1, 0)
        datBis = datBis.AddDays(1)

        Dim erg As Object = dT.Compute("sum(wae_Betrag)", "dat_Datum < #" & datBis.ToString("d", ci) & "# AND dat_Datum > #" & datVon.ToString("d", ci) & "# AND JN__EinAus = " & Einn.ToString)
        ' Compute returns DBNull when no rows match, so a month without entries yields 0.
        If IsNumeric(erg) Then
            Return CDbl(erg)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Turns a year-and-month key such as 202407 into a label: Fix(2024.07) - 2000 = 24 and 202407
    ''' Mod 100 = 7, giving "Jul 24" with the month name in the current culture. One-digit years get
    ''' a leading zero, so 200507 becomes "Jul 05".
    ''' </summary>
    Private Function Monat(ByVal i As Integer) As String
        Dim datum As Date
        Dim Tag As Integer = CInt(Fix(i / 100) - 2000)
        Dim mon As Integer

        Dim y As String = Tag.ToString
        If y.Length = 1 Then
            y = "0" & y
        End If

        mon = i Mod 100

        datum = New Date(2000, mon, 1)

        Return datum.ToString("MMM") & " " & y
    End Function

    Private Sub rad_EinAus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_EinAus.CheckedChanged
        If start Then Exit Sub

        ' Changing the selection raises CheckedChanged on both the old and the new radio button;
        ' only the newly checked one reloads.
        If rad_EinAus.Checked = False Then Exit Sub

        If rad_EinAus.Checked Then
            DiagrammDaten_Einlesen_EinAus()
        End If
    End Sub

    Private Sub rad_Ein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Ein.CheckedChanged
        If start Then Exit Sub

        If rad_Ein.Checked = False Then Exit Sub

        If rad_Ein.Checked Then
            DiagrammDaten_Einlesen_Einnahmen()
        End If
    End Sub

    Private Sub rad_Aus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Aus.CheckedChanged
        If start Then Exit Sub

        If rad_Aus.Checked = False Then Exit Sub

        If rad_Aus.Checked Then
            DiagrammDaten_Einlesen_Ausgaben()
        End If
    End Sub

    Private Sub chk_3D_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_3D.CheckedChanged
        ' Changes only the 3D flag on the chart that is already drawn; the loaders read chk_3D
        ' again on their next run.
        If chk_3D.Checked = True Then
            Chart1.Chart3D = True
        Else
            Chart1.Chart3D = False
        End If
    End Sub

    Private Sub chk_KatNeb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_KatNeb.CheckedChanged
        ' Side-by-side bars when checked, stacked bars when unchecked.
        If chk_KatNeb.Checked Then
            Chart1.Stacked = SoftwareFX.ChartFX.[Lite].Stacked.No
        Else
            Chart1.Stacked = SoftwareFX.ChartFX.[Lite].Stacked.Normal
        End If
    End Sub

    Private Sub chk_Betraege_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Betraege.CheckedChanged
        ' Shows or hides the value labels on every bar.
        If chk_Betraege.Checked Then
            Chart1.PointLabels = True
        Else
            Chart1.PointLabels = False
        End If
    End Sub
End Class
