' Fills the first series of a DevExpress chart with one point per table row, taking the label from
' Gliederung_Text and the value from BetragIst, and switches every series between bar and pie
' display. The constructor stores the chart, the table and the flag for empty categories. Diagramm
' then swaps in a new table, optionally rebuilds the points, applies the chart type through
' Charttyp and redraws. Point labels are shortened or wrapped to two lines by ChartTextAnpassen.
' The chart must already contain at least one series.
Imports DevExpress.XtraCharts
Imports System.Data


Public Class Class_MyChart

    Dim Chartcontrol1 As ChartControl
    Dim dt As DataTable
    ''' <summary>
    ''' When False, rows whose BetragIST is zero or negative get no point.
    ''' </summary>
    Dim LeereKategorienAnzeigen As Boolean = False

    Public Sub New(ByVal MyChartControl As ChartControl, ByVal dt_Gliederung As DataTable, ByVal LeereKategorienAnzeigen1 As Boolean)
        Chartcontrol1 = MyChartControl
        dt = dt_Gliederung
        LeereKategorienAnzeigen = LeereKategorienAnzeigen1
    End Sub

    ''' <summary>
    ''' Casts the diagram to XYDiagram, so it works only while the chart has an XY diagram, as in
    ''' bar view.
    ''' </summary>
    Public Sub BeschriftungSchraegAnzeigen(ByVal jn As Boolean)
        If jn = True Then
            CType(CType(Chartcontrol1.Diagram, XYDiagram).AxisX, Axis).Label.Angle = 30
            CType(CType(Chartcontrol1.Diagram, XYDiagram).AxisX, Axis).Label.Antialiasing = True
        Else
            CType(CType(Chartcontrol1.Diagram, XYDiagram).AxisX, Axis).Label.Angle = 0
            CType(CType(Chartcontrol1.Diagram, XYDiagram).AxisX, Axis).Label.Antialiasing = False
        End If
    End Sub

    ''' <summary>
    ''' Mode 0 keeps the current view, 1 switches to pie and 2 to bar. The table is replaced even
    ''' when NeueDaten is False, but the points are only rebuilt when it is True.
    ''' </summary>
    Public Sub Diagramm(ByVal Unveraendert0Kuchen1Balken2 As Byte, ByVal NeueDaten As Boolean, ByVal dt_gliederung1 As DataTable)
        dt = dt_gliederung1

        If NeueDaten = True Then
            Dim series As Series = Chartcontrol1.Series.Item(0)

            ' Remove any existing points from the Series. 
            series.Points.Clear()
            ' Both branches skip rows with empty text. The second also drops rows whose amount is
            ' not above 0, so a row with 0 or -500 is left out.
            If LeereKategorienAnzeigen = True Then
                'alle anzeigen
                For Each r As DataRow In dt.Rows
                    If r("Gliederung_Text") <> "" Then
                        series.Points.Add(New SeriesPoint(ChartTextAnpassen(CStr(r("Gliederung_Text"))), r("BetragIst")))
                    End If
                Next
            Else
                'nur nicht 0
                For Each r As DataRow In dt.Rows
                    If r("Gliederung_Text") <> "" And r("BetragIST") > 0 Then
                        series.Points.Add(New SeriesPoint(ChartTextAnpassen(CStr(r("Gliederung_Text"))), r("BetragIst")))
                    End If
                Next
            End If
        End If

        'jetzt noch den Charttyp anpassen
        If Unveraendert0Kuchen1Balken2 <> 0 Then Charttyp(Unveraendert0Kuchen1Balken2)

        ' Redraws the chart after the point and view changes.
        Chartcontrol1.RefreshData()

    End Sub

    Private Sub Charttyp(ByVal Unveraendert0Kuchen1Balken2 As Byte)
        With Chartcontrol1
            '0 unverändert lassen, 1 in Kuchen umwandeln, 2 in Balken umwandeln

            If Unveraendert0Kuchen1Balken2 = 0 Then
                'unverändert lassen
            ElseIf Unveraendert0Kuchen1Balken2 = 2 Then
                'in Balken
                For Each se As Series In .Series
                    ' ChangeView replaces the series view, so the cast to SideBySideBarSeriesView
                    ' below relies on this bar view. ColorEach gives every bar its own colour, and
                    ' the legend is hidden because the arguments already appear on the axis.
                    se.ChangeView(DevExpress.XtraCharts.ViewType.Bar)
                    se.PointOptions.PointView = PointView.Argument
                    se.PointOptions.ValueNumericOptions.Format = NumericFormat.Number
                    se.PointOptions.ValueNumericOptions.Precision = 0
                    se.Label.LineVisible = False
                    se.Label.BackColor = Color.Transparent
                    CType(se.View, SideBySideBarSeriesView).ColorEach = True
                Next
                ' Any exception from the axis setup, including the label tilt, is swallowed here.
                Try
                    CType(CType(.Diagram, XYDiagram).AxisX, Axis).Tickmarks.Visible = False
                    CType(CType(.Diagram, XYDiagram).AxisX, Axis).Label.Font = New Font("Arial", 9, FontStyle.Regular)
                    CType(CType(Chartcontrol1.Diagram, XYDiagram).AxisY, Axis).MinorCount = 1
                    CType(CType(.Diagram, XYDiagram).AxisY, Axis).NumericOptions.Format = NumericFormat.Currency
                    CType(CType(.Diagram, XYDiagram).AxisY, Axis).NumericOptions.Precision = 0

                    For Each se As Series In .Series
                        If se.Visible = True Then
                            ' More than five points on a visible series tilts the axis labels by
                            ' 30 degrees. This branch never resets the tilt.
                            If se.Points.Count > 5 Then
                                BeschriftungSchraegAnzeigen(True)
                            End If
                        End If
                    Next
                Catch ex As Exception

                End Try
                .Legend.Visible = False
            ElseIf Unveraendert0Kuchen1Balken2 = 1 Then
                'Kuchen
                For Each se As Series In .Series
                    ' The pie view shows each value as a percentage of the total, rounded to whole
                    ' numbers. Labels carry both the argument and the value, with leader lines,
                    ' and the legend is turned back on.
                    se.ChangeView(DevExpress.XtraCharts.ViewType.Pie)
                    se.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
                    se.PointOptions.ValueNumericOptions.Precision = 0
                    se.Label.LineVisible = True
                    CType(se.View, PieSeriesView).RuntimeExploding = True
                    CType(se.PointOptions, DevExpress.XtraCharts.PiePointOptions).PointView = PointView.ArgumentAndValues

                Next
                .Legend.Visible = True
            End If
        End With
    End Sub

    Private Function ChartTextAnpassen(ByVal s As String) As String
        'damit texte bei Charts besser angezeigt werden (max 2 Zeilen mit 15+15 Zeichen
        Dim i As Integer
        Dim Haelfte1 As String = ""
        Dim Haelfte2 As String = ""
        Dim x1 As String = ""
        Dim x2 As String

        '**************ergänzt 20.10.3 wg. spezifischer Btw.
        Select Case s
            ' Known long category names get fixed short labels before the length rules run.
            Case "Lebens- und Rentenversicherungen" : Return "Lebens- Rentenvers."
            Case "Haus- und Grundbesitz" : Return "Immobilien"
            Case "(nicht zugeordnet)" : Return "(nicht zugeordnet)"
            Case "Immobiliendarlehen" : Return "ImmoDarlehen"
        End Select
        '**************************************************

        If s.Length <= 15 Then
            Return s
        Else

            ' "sonstige " is 9 characters long, so Mid(s, 10) keeps the rest. For example,
            ' "sonstige Vermögen" becomes "so. Vermögen", which has 12 characters and is returned
            ' whole.
            If s.StartsWith("sonstige ") Then
                x1 = "so. " & Mid(s, 10)
            Else
                x1 = s
            End If

            If x1.Length <= 15 Then
                Return x1
            Else
                x2 = Mid(x1, 1, 15)
                Haelfte2 = Mid(x1, 16)
                i = InStr(Haelfte2, " ")
                If i > 0 Then
                    ' Breaks at the first space after position 15. For "Bankguthaben und
                    ' Sparbücher", Haelfte2 is "d Sparbücher" and i is 2, so the text splits at
                    ' position 17 into "Bankguthaben und" and "Sparbücher".
                    Haelfte1 = Trim(Mid(x1, 1, 15 + i)) & vbNewLine & Trim(Mid(x1, 15 + i))
                    Return Haelfte1
                Else
                    'falls kein leerzeichen im zweiten teil
                    i = InStrRev(x2, " ")
                    ' With no space after position 15, the text breaks at the last space within
                    ' the first 15 characters. For example, "Kapitalanlagen Wertpapierdepot"
                    ' splits at 15. If that space is at position 4 or earlier, the text is
                    ' returned unwrapped.
                    If i > 4 Then
                        Haelfte1 = Trim(Mid(x1, 1, i)) & vbNewLine & Trim(Mid(x1, i + 1))
                        Return Haelfte1
                    Else
                        Return x1

                    End If


                End If
            End If

        End If

    End Function

End Class
