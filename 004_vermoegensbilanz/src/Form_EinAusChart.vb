' Draws averaged income and expense figures for the person picked in com_Pers in one of three
' chart controls: regular versus variable totals, stacked categories, or a pie or bar chart of
' income or expense categories. Aufruf must run first. It fills the person list, restores the
' saved settings from M_Prog, recomputes the net amounts, loads oEA, draws the first chart and
' only then clears boStart, so the change handlers stay silent during setup. Every chart routine
' hides the other two controls, docks its own, and asks oEA for rows filtered by the
' variable-items checkbox and getPersNr. It divides the amounts by 12 before plotting. The
' checkbox and person handlers write their new state back into M_Prog and redraw whichever chart
' the radio buttons select.
#Region "Imports"
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
#End Region

Public Class Form_EinAusChart
#Region "Deklarationen"

    ''' <summary>
    ''' Stays True until the end of Aufruf. While True, the CheckedChanged and SelectedIndexChanged
    ''' handlers return at once, so setting controls during setup does not redraw or overwrite the
    ''' saved M_Prog settings.
    ''' </summary>
    Dim boStart As Boolean = True
    ''' <summary>
    ''' Single data source for all three charts. It must be refilled after the net amounts are
    ''' recomputed so the charts read the new values.
    ''' </summary>
    Dim oEA As New Class_EinAus()
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Replaced on each call of Summen_aus_DV_ermitteln.
    ''' </summary>
    Dim DV As DataView
    Dim Zeilen() As DataRow
    Dim dictKatEin As New Dictionary(Of String, Double)
    Dim dictKatAus As New Dictionary(Of String, Double)
    Dim dictKat As New Dictionary(Of String, Double)
    Dim Entry As KeyValuePair(Of String, Double)
    ''' <summary>
    ''' These four sums are reset to zero and rebuilt on each Summen_aus_DV_ermitteln call.
    ''' BalkenDiagramm then overwrites them with their values divided by 12.
    ''' </summary>
    Dim SummeEinnahmen As Double
    Dim SummeAusgaben As Double
    Dim SummeVarEin As Double
    Dim SummeVarAus As Double

#End Region
    ''' <summary>
    ''' Paints the header panel with a vertical gradient between the two blue tones.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), _
                             Color.FromArgb(16, 67, 157), 90) ' Gradient im Panel
    End Sub

    ''' <summary>
    ''' Fixed order: settings are restored, then the net amounts are recomputed, then oEA is filled,
    ''' then the first chart is drawn. Each step depends on the one before it.
    ''' </summary>
    Sub Aufruf()


        M_Prog.Com_Pers_Fuellen(com_Pers)
        ' If the stored index is outside the list, the SelectedIndex setter throws. The first
        ' entry is then used and the stored value is reset to match.
        Try
            com_Pers.SelectedIndex = M_Prog.AnzeigeFuerPerson
        Catch ex As Exception
            com_Pers.SelectedIndex = 0
            M_Prog.AnzeigeFuerPerson = 0
        End Try

        If M_Prog.OhneVariableEinAusg = True Then
            chk_ohneVarEA.Checked = True
        Else
            chk_ohneVarEA.Checked = False
        End If
        chk_ZAST.Checked = M_Prog.EinAusZASTAbzug
        ' When the vea bit is set in M_Prog.Funktion, the deduction is forced off and locked.
        ' Because boStart is still True, the handler does not write this False back to
        ' M_Prog.EinAusZASTAbzug.
        If (M_Prog.Funktion And M_Prog.PrFunc.vea) <> 0 Then
            chk_ZAST.Checked = False
            chk_ZAST.Enabled = False
        End If
        ' The checkbox decides how the net values are set before the data is loaded below. The
        ' same two calls appear in chk_ZAST_CheckedChanged.
        If chk_ZAST.Checked = True Then
            Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
        Else
            Class_EinAus.Setze_jahrNettoWieBrutto()
        End If

        oEA.Fuellen_mit_VertragseignerUndKtoNr(Today)
        ' Checking this radio button raises CheckButton_CheckedChanged, but boStart suppresses it,
        ' so the chart is drawn explicitly on the next line.
        Rad_EA1.Checked = True
        BalkenDiagramm(True)
        Lbl_ogV.Visible = chk_ohneVarEA.Checked
        Lbl_Name.Text = ""
        ' chk_Filter_CheckedChanged has no boStart guard, so it runs here right away. It shows or
        ' hides the filter panel and stores the setting again.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        ' From here on, control changes trigger redraws.
        boStart = False
        Me.Show()
    End Sub

    ''' <summary>
    ''' Fills the name label once the form is visible, since Aufruf cleared it.
    ''' </summary>
    Private Sub Form_EinAusChart_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        AnzeigeImHeader()
    End Sub


    ''' <summary>
    ''' Makes two passes over the same view. Rows with JN__EinAus True count as income and rows with
    ''' False count as expenses. A row flagged JN__VARIABEL is added both to the total and to the
    ''' variable sub-sum, so the variable sum is a part of the total. Example: income rows of 12000
    ''' (regular) and 2400 (variable) give SummeEinnahmen 14400 and SummeVarEin 2400.
    ''' </summary>
    Private Sub Summen_aus_DV_ermitteln()
        SummeVarEin = 0
        SummeVarAus = 0
        SummeEinnahmen = 0
        SummeAusgaben = 0
        DV = oEA.Get_DataView(3, chk_ohneVarEA.Checked, getPersNr, "")

        ' Nur Einnahmen aufaddieren -------------------------------------
        For i = 0 To DV.Count - 1
            If DV.Item(i)("JN__EinAus") = True Then
                SummeEinnahmen += DV.Item(i)("wae_jahrNetto")
                If DV.Item(i)("JN__VARIABEL") = True Then
                    SummeVarEin += DV.Item(i)("wae_jahrNetto")
                End If
            End If
        Next
        ' Nur Ausgaben aufaddieren -------------------------------------
        For i = 0 To DV.Count - 1
            If DV.Item(i)("JN__EinAus") = False Then
                SummeAusgaben += DV.Item(i)("wae_jahrNetto")
                If DV.Item(i)("JN__VARIABEL") = True Then
                    SummeVarAus += DV.Item(i)("wae_jahrNetto")
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' With YneuScalieren True the Y axis fits the new data. With False, Auto is switched off so
    ''' the bars are drawn against the current range.
    ''' </summary>
    Private Sub BalkenDiagramm(ByVal YneuScalieren As Boolean)
        ChartControlBaEAKat.Visible = False
        ChartControlPie.Visible = False
        ChartControlEA.Visible = True
        ChartControlEA.Dock = DockStyle.Fill
        Dim new_XyDiagram1 As XYDiagram = CType(Me.ChartControlEA.Diagram, XYDiagram)
        If YneuScalieren = True Then
            new_XyDiagram1.AxisY.Range.Auto = True
        Else
            new_XyDiagram1.AxisY.Range.Auto = False
        End If

        ChartControlEA.Titles(0).Text = vbNewLine & "Regelmäßige und variable Einnahmen und Ausgaben"
        ' The title shows the combo text without its last character, which getPersNr reads as the
        ' person number. The entry "alle" and single-person setups leave the subtitle empty.
        If M_Prog.lPers.Count > 1 Then
            ChartControlEA.Titles(1).Text = Trim(Mid(com_Pers.Text, 1, com_Pers.Text.Length - 1))
            If ChartControlEA.Titles(1).Text = "alle" Then
                ChartControlEA.Titles(1).Text = ""
            End If
        Else
            ChartControlEA.Titles(1).Text = ""
        End If
        Summen_aus_DV_ermitteln()
        ' SeriesPoint takes an array of values, so each bar segment is a one-element array.
        Dim regel_Ein() As Double = New Double(0) {}
        Dim regel_Aus() As Double = New Double(0) {}
        Dim var_Ein() As Double = New Double(0) {}
        Dim var_Aus() As Double = New Double(0) {}
        Dim Ueberschuss() As Double = New Double(0) {}
        Dim Fehlbetrag() As Double = New Double(0) {}
        ' Monatssummen ------------------
        SummeEinnahmen = SummeEinnahmen / 12
        SummeAusgaben = SummeAusgaben / 12
        SummeVarEin = SummeVarEin / 12
        SummeVarAus = SummeVarAus / 12
        regel_Ein(0) = SummeEinnahmen - SummeVarEin
        regel_Aus(0) = SummeAusgaben - SummeVarAus
        var_Ein(0) = SummeVarEin
        var_Aus(0) = SummeVarAus
        ' The gap is placed on the smaller side. A surplus (series 4) is added at the Ausgaben
        ' argument, a deficit (series 5) at the Einnahmen argument, and the unused one is hidden.
        ' When both sums are equal, both are hidden.
        If SummeEinnahmen = SummeAusgaben Then
            Ueberschuss(0) = 0
            Fehlbetrag(0) = 0
            ChartControlEA.Series(4).Visible = False
            ChartControlEA.Series(5).Visible = False
        ElseIf SummeEinnahmen > SummeAusgaben Then
            ChartControlEA.Series(4).Visible = True
            ChartControlEA.Series(5).Visible = False
            Ueberschuss(0) = Math.Round(SummeEinnahmen - SummeAusgaben, 2)
            Fehlbetrag(0) = 0
        Else
            ChartControlEA.Series(4).Visible = False
            ChartControlEA.Series(5).Visible = True
            Ueberschuss(0) = 0
            Fehlbetrag(0) = Math.Round(SummeAusgaben - SummeEinnahmen, 2)
        End If
        ' All six series are cleared first, so each redraw holds exactly one point per series.
        With ChartControlEA
            .Series(0).Points.Clear()
            .Series(1).Points.Clear()
            .Series(2).Points.Clear()
            .Series(3).Points.Clear()
            .Series(4).Points.Clear()
            .Series(5).Points.Clear()
            .Series(0).Points.Add(New SeriesPoint("Einnahmen", regel_Ein))
            .Series(1).Points.Add(New SeriesPoint("Einnahmen", var_Ein))
            .Series(2).Points.Add(New SeriesPoint("Ausgaben", regel_Aus))
            .Series(3).Points.Add(New SeriesPoint("Ausgaben", var_Aus))
            .Series(4).Points.Add(New SeriesPoint("Ausgaben", Ueberschuss))
            .Series(5).Points.Add(New SeriesPoint("Einnahmen", Fehlbetrag))

            Dim XyDiagram1 As XYDiagram = CType(.Diagram, XYDiagram)
        End With

    End Sub

    ''' <summary>
    ''' Each category becomes its own series, with EinAus as the argument, so the stacked view
    ''' splits the income and expense bars into their categories.
    ''' </summary>
    Private Sub BalkenKatDiagramm(ByVal YneuScalieren As Boolean)
        ChartControlEA.Visible = False
        ChartControlPie.Visible = False
        ChartControlBaEAKat.Visible = True
        ChartControlBaEAKat.Dock = DockStyle.Fill

        Dim new_XyDiagram1 As XYDiagram = CType(Me.ChartControlBaEAKat.Diagram, XYDiagram)
        If YneuScalieren = True Then
            new_XyDiagram1.AxisY.Range.Auto = True
        Else
            new_XyDiagram1.AxisY.Range.Auto = False
        End If

        ChartControlBaEAKat.Titles(0).Text = vbNewLine & "Einnahmen- und Ausgabenkategorien"
        If M_Prog.lPers.Count > 1 Then
            ChartControlBaEAKat.Titles(1).Text = Trim(Mid(com_Pers.Text, 1, com_Pers.Text.Length - 1))
            If ChartControlBaEAKat.Titles(1).Text = "alle" Then
                ChartControlBaEAKat.Titles(1).Text = ""
            End If
        Else
            ChartControlBaEAKat.Titles(1).Text = ""
        End If


        ' The category amounts in this fetched table are divided by 12 and rounded to two decimals
        ' before binding. Example: 1500 becomes 125.
        Dim aDaTa As DataTable = oEA.Get_KategorienInDT(3, chk_ohneVarEA.Checked, getPersNr, "", True)
        For Each aUeb_Row As DataRow In aDaTa.Rows()
            aUeb_Row.Item("Betrag") = Math.Round(aUeb_Row.Item("Betrag") / 12, 2)
        Next

        With ChartControlBaEAKat
            .DataSource = aDaTa
            .SeriesDataMember = "Kategorie"
            .SeriesTemplate.ArgumentDataMember = "EinAus"
            .SeriesTemplate.ValueDataMembers.AddRange(New String() {"Betrag"})
            .SeriesTemplate.View = New StackedBarSeriesView()
        End With
    End Sub
    ''' <summary>
    ''' ein1aus2 is 1 for income categories and 2 for expense categories. It is passed on to
    ''' Get_KategorienInDT and chooses the title and palette.
    ''' </summary>
    Private Sub KuchenKatDiagramm(ByVal ein1aus2 As Byte)
        ChartControlEA.Visible = False
        ChartControlBaEAKat.Visible = False
        ChartControlPie.Visible = True
        ChartControlPie.Dock = DockStyle.Fill

        With ChartControlPie
        End With
        If ein1aus2 = 1 Then ChartControlPie.Titles(0).Text = vbNewLine & "Einnahmen-Kategorien"
        If ein1aus2 = 2 Then ChartControlPie.Titles(0).Text = vbNewLine & "Ausgaben-Kategorien"
        If M_Prog.lPers.Count > 1 Then
            ChartControlPie.Titles(1).Text = Trim(Mid(com_Pers.Text, 1, com_Pers.Text.Length - 1))
            If ChartControlPie.Titles(1).Text = "alle" Then
                ChartControlPie.Titles(1).Text = ""
            End If
        Else
            ChartControlPie.Titles(1).Text = ""
        End If


        Dim aDaTa As DataTable = oEA.Get_KategorienInDT(ein1aus2, chk_ohneVarEA.Checked, getPersNr, "", True)
        For Each aUeb_Row As DataRow In aDaTa.Rows()
            aUeb_Row.Item("Betrag") = Math.Round(aUeb_Row.Item("Betrag") / 12, 2)
        Next

        With ChartControlPie
            .DataSource = aDaTa
            ' Series are split by EinAus and each category becomes an argument, so the categories
            ' appear as slices or bars.
            .SeriesDataMember = "EinAus"
            .SeriesTemplate.ArgumentDataMember = "Kategorie"
            .SeriesTemplate.ValueDataMembers.AddRange(New String() {"Betrag"})

            If ein1aus2 = 1 Then ChartControlPie.PaletteName = "Module"
            If ein1aus2 = 2 Then ChartControlPie.PaletteName = "Pastel Kit"

            ' (v5.2.4) - View or ViewType changed in order to set PieSeriesView.RuntimeExploding to True 
            ' (just runtimeExploding propertyof PieSeriesView is inaccessible directly in chartcontrol.seriestemplate - "View" type is returned by "SeriesTemplate.View" )
            If rad_Balken.Checked = False Then ChartControlPie.SeriesTemplate.ChangeView(ViewType.Pie) Else ChartControlPie.SeriesTemplate.ChangeView(ViewType.Bar)
            ' Pie mode shows each slice as a whole-number percentage with its category name and
            ' connector lines. It also allows exploding slices at run time.
            If rad_Kuchen.Checked = True Then
                PanelKuchenbeschriftung.Enabled = True
                ChartControlPie.SeriesTemplate.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
                ' Show Value As Percent (v5.4.3)
                KuchenBetragProzentAnzeige_einstellen()
                ' Returns at once while boStart is True.
                PieChartLabelPosition()
                For Each aSeries As Series In .Series
                    aSeries.ChangeView(ViewType.Pie)
                    CType(aSeries.View, PieSeriesView).RuntimeExploding = True
                    CType(aSeries.PointOptions, PiePointOptions).PointView = PointView.ArgumentAndValues
                    aSeries.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
                    aSeries.PointOptions.ValueNumericOptions.Precision = 0
                    aSeries.Label.LineVisible = True
                Next
            End If
            ' Bar mode shows currency values without decimals and uses one colour per series. The
            ' label-position panel is disabled, which also hides the rotation bar in
            ' Button_gedrueckt.
            If rad_Balken.Checked = True Then
                PanelKuchenbeschriftung.Enabled = False
                For Each aSeries As Series In .Series
                    aSeries.ChangeView(ViewType.Bar)
                    aSeries.PointOptions.PointView = PointView.Values
                    aSeries.PointOptions.ValueNumericOptions.Format = NumericFormat.Currency
                    aSeries.PointOptions.ValueNumericOptions.Precision = 0
                    aSeries.Label.LineLength = 8
                    aSeries.Label.LineVisible = False
                    CType(aSeries.View, SideBySideBarSeriesView).ColorEach = False
                Next
                ' If the diagram is not an XYDiagram, the cast throws and the axis formatting is
                ' skipped.
                Try
                    CType(.Diagram, XYDiagram).AxisX.Tickmarks.Visible = False
                    CType(.Diagram, XYDiagram).AxisX.Label.Font = New Font("Arial", 9, FontStyle.Regular)
                    CType(.Diagram, XYDiagram).AxisX.Label.Angle = 20
                    CType(.Diagram, XYDiagram).AxisX.Label.Antialiasing = True
                    CType(.Diagram, XYDiagram).AxisY.MinorCount = 1
                    CType(.Diagram, XYDiagram).AxisY.NumericOptions.Format = NumericFormat.Number
                    CType(.Diagram, XYDiagram).AxisY.NumericOptions.Precision = 0

                Catch ex As Exception

                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only the first series is switched to show its values as a share of the total, with no
    ''' decimals.
    ''' </summary>
    Private Sub KuchenBetragProzentAnzeige_einstellen()
        ' --- Wert als Betrag oder Prozent anzeigen -------------
        With ChartControlPie
            CType(.Series(0).PointOptions, PiePointOptions).PercentOptions.ValueAsPercent = True
            SetNumericOptions(.Series(0), NumericFormat.Percent, 0)
        End With
    End Sub
    ''' <summary>
    ''' Sets format and precision on the point values of the given series only.
    ''' </summary>
    Protected Sub SetNumericOptions(ByVal series As Series, ByVal format As NumericFormat, ByVal precision As Integer)
        series.PointOptions.ValueNumericOptions.Format = format
        series.PointOptions.ValueNumericOptions.Precision = precision
    End Sub
    Private Sub ChartControl1_CustomDrawSeriesPoint(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.CustomDrawSeriesPointEventArgs) Handles ChartControlPie.CustomDrawSeriesPoint

    End Sub
    ''' <summary>
    ''' Checking one of these buttons unchecks another, so this handler fires twice. Both calls read
    ''' the current state, so the result is the same.
    ''' </summary>
    Private Sub rad_Position_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_innen.CheckedChanged, rad_Aussen.CheckedChanged, rad_Innen2.CheckedChanged
        PieChartLabelPosition()
    End Sub
    ''' <summary>
    ''' Applies only to the first series. Radial placement is the only one drawn with antialiasing.
    ''' </summary>
    Private Sub PieChartLabelPosition()
        If boStart = True Then Exit Sub
        If Rad_innen.Checked = True Then
            CType(ChartControlPie.Series(0).Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Inside
            CType(ChartControlPie.Series(0).Label, PieSeriesLabel).Antialiasing = False
        End If
        If rad_Innen2.Checked = True Then
            CType(ChartControlPie.Series(0).Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Radial
            CType(ChartControlPie.Series(0).Label, PieSeriesLabel).Antialiasing = True
        End If
        If rad_Aussen.Checked = True Then
            CType(ChartControlPie.Series(0).Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Outside
            CType(ChartControlPie.Series(0).Label, PieSeriesLabel).Antialiasing = False
        End If
    End Sub
    ''' <summary>
    ''' Uses the scroll bar value directly as the pie rotation of the first series.
    ''' </summary>
    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        ' --- Rotation des Kuchendgramms ----------------------------------
        CType(ChartControlPie.Series(0).View, PieSeriesView).Rotation = HScrollBar1.Value
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button that turns off as well as the one that turns on. Only
    ''' the checked one triggers a redraw, so each switch redraws once.
    ''' </summary>
    Private Sub CheckButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_EA1.CheckedChanged, rad_EAKat2.CheckedChanged, rad_Ein3.CheckedChanged, rad_Aus4.CheckedChanged
        If boStart = True Then Exit Sub
        If CType(sender, RadioButton).Checked = True Then Button_gedrueckt()
    End Sub

    ''' <summary>
    ''' This handler has no boStart guard of its own, but Button_gedrueckt checks it.
    ''' </summary>
    Private Sub rad_BalkenKuchen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_Balken.CheckedChanged, rad_Kuchen.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then Button_gedrueckt()
    End Sub
    ''' <summary>
    ''' Picks the chart routine from the selected radio button. The pie/bar option panel is shown
    ''' only for the two category views.
    ''' </summary>
    Private Sub Button_gedrueckt()
        If boStart = True Then Exit Sub
        If Rad_EA1.Checked Then
            BalkenDiagramm(True)
            PanelKuchenbeschriftung.Enabled = False
            PanelKuchenBalken.Visible = False
        End If
        If rad_EAKat2.Checked Then
            BalkenKatDiagramm(True)
            PanelKuchenbeschriftung.Enabled = False
            PanelKuchenBalken.Visible = False
        End If
        If rad_Ein3.Checked Then
            KuchenKatDiagramm(1)
            PanelKuchenBalken.Visible = True
        End If
        If rad_Aus4.Checked Then
            KuchenKatDiagramm(2)
            PanelKuchenBalken.Visible = True
        End If
        ' The rotation bar is visible only while the label-position panel is enabled. That is the
        ' case only in pie mode of KuchenKatDiagramm.
        HScrollBar1.Visible = PanelKuchenbeschriftung.Enabled
    End Sub

    ''' <summary>
    ''' Hiding variable items keeps the current Y range so the bars visibly shrink. Showing them
    ''' again rescales the axis. The setting is saved to M_Prog.
    ''' </summary>
    Private Sub chk_ohneVarEA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneVarEA.CheckedChanged
        If boStart = True Then Exit Sub
        M_Prog.OhneVariableEinAusg = chk_ohneVarEA.Checked
        Lbl_ogV.Visible = chk_ohneVarEA.Checked
        If Rad_EA1.Checked Then
            If chk_ohneVarEA.Checked = True Then BalkenDiagramm(False)
            If chk_ohneVarEA.Checked = False Then BalkenDiagramm(True)
        End If
        If rad_EAKat2.Checked Then
            If chk_ohneVarEA.Checked = True Then BalkenKatDiagramm(False)
            If chk_ohneVarEA.Checked = False Then BalkenKatDiagramm(True)
        End If
        If rad_Aus4.Checked Then KuchenKatDiagramm(2)
        If rad_Ein3.Checked Then KuchenKatDiagramm(1)

    End Sub

    ''' <summary>
    ''' Saves the selected index, redraws the active chart for the new person and updates the header
    ''' name.
    ''' </summary>
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If boStart = True Then Exit Sub
        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
        If Rad_EA1.Checked = True Then BalkenDiagramm(True)
        If rad_EAKat2.Checked = True Then BalkenKatDiagramm(True)
        If rad_Ein3.Checked = True Then KuchenKatDiagramm(1)
        If rad_Aus4.Checked = True Then KuchenKatDiagramm(2)
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Parses the last character of the combo text as the person number. An entry whose last
    ''' character is not a digit makes Convert.ToInt16 throw.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Strings.Right(com_Pers.Text, 1))
        End Get
    End Property

    ''' <summary>
    ''' Saves the choice, recomputes the net amounts as Aufruf does, reloads oEA, and then redraws
    ''' the active chart with the reloaded data.
    ''' </summary>
    Private Sub chk_ZAST_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ZAST.CheckedChanged
        If boStart = True Then Exit Sub
        M_Prog.EinAusZASTAbzug = chk_ZAST.Checked
        If chk_ZAST.Checked = True Then
            Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
        Else
            Class_EinAus.Setze_jahrNettoWieBrutto()
        End If

        oEA.Fuellen_mit_VertragseignerUndKtoNr(Today)

        If Rad_EA1.Checked = True Then BalkenDiagramm(True)
        If rad_EAKat2.Checked = True Then BalkenKatDiagramm(True)
        If rad_Ein3.Checked = True Then KuchenKatDiagramm(1)
        If rad_Aus4.Checked = True Then KuchenKatDiagramm(2)

    End Sub

    ''' <summary>
    ''' Chooses the visible chart from the radio buttons and opens a print preview of it, zoomed to
    ''' fit. The variable is typed Object, so the OptionsPrint access is late-bound.
    ''' </summary>
    Private Sub but_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Drucken.Click

        ChartControlEA.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Dim myChartControl As Object = Nothing
        If Rad_EA1.Checked Then
            myChartControl = Me.ChartControlEA
        End If
        If rad_EAKat2.Checked Then
            myChartControl = ChartControlBaEAKat
        End If
        If rad_Ein3.Checked Then
            myChartControl = ChartControlPie
        End If
        If rad_Aus4.Checked Then
            myChartControl = ChartControlPie
        End If
        myChartControl.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Dim oDruckvorschau As New Class_Druckvorschau(myChartControl, False, "", "")
        oDruckvorschau.but_ZeigeDruckvorschau()
    End Sub

    ''' <summary>
    ''' Index 0 leaves the header blank. Other entries show the combo text without its trailing
    ''' number character.
    ''' </summary>
    Sub AnzeigeImHeader()
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Strings.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If
    End Sub
    ''' <summary>
    ''' Unchecking the filter box hides the filter panel through its handler.
    ''' </summary>
    Private Sub PictureBox_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub
    ''' <summary>
    ''' Shows or hides the filter panel, refreshes the header name and saves the choice in M_Prog.
    ''' </summary>
    Private Sub chk_Filter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub
    ''' <summary>
    ''' Clicking the header label or panel toggles the filter panel.
    ''' </summary>
    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not (chk_Filter.Checked)
    End Sub
    ''' <summary>
    ''' Clicking the name label also toggles the filter panel.
    ''' </summary>
    Private Sub Lbl_ogV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Name.Click
        chk_Filter.Checked = Not (chk_Filter.Checked)
    End Sub
    ''' <summary>
    ''' Opens the chart help page from the help file set in M_Prog.HilfePfad.
    ''' </summary>
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "eadiagramme.htm")
    End Sub
End Class
