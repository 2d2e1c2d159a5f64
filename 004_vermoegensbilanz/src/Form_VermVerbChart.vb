' Shows the assets and liabilities of one person or of all persons as DevExpress charts. It offers
' a stacked bar chart of both sides by category, or a pie or bar chart of one side, either by
' category or by single entry. Aufruf fills the person list, restores the stored settings, loads
' the data through oVV and draws the first chart. Every later change of a radio button, the person
' or the filter checkbox goes through Button_gedrueckt, which picks the chart routine. The boStart
' flag keeps event handlers from redrawing while Aufruf is still setting controls, and chosen
' settings are written back to M_Prog so the next call restores them.
Imports DevExpress.XtraCharts


Public Class Form_VermVerbChart
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' While True, the handlers for the combo box, the checkbox, the chart radios and the label
    ''' position return at once, so setting controls in Aufruf triggers no redraw before the data is
    ''' loaded.
    ''' </summary>
    Private boStart As Boolean = True
    ''' <summary>
    ''' Data source for every chart; it is filled from the database in Daten_einlesen and queried
    ''' again on each redraw.
    ''' </summary>
    Private oVV As New Class_VermVerb
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Filled by Daten_einlesen with side code 3; the chart routines query oVV directly rather than
    ''' reading this view.
    ''' </summary>
    Private DV As DataView
    Private Zeilen() As DataRow
    Private ID As New System.Guid

    Private dictKatVerm As New Dictionary(Of String, Double)
    Private dictKatVerb As New Dictionary(Of String, Double)
    Private Entry As KeyValuePair(Of String, Double)

    Sub New()
        MyBase.New()
        InitializeComponent()

        ' Vertical gradient (angle 90) from a lighter to a darker blue behind the header.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

#Region "Initialisierung"

    ''' <summary>
    ''' Sets up and shows the form in a fixed order: fill the person list, restore settings, read
    ''' data, clear boStart, draw, show. Redraws stay blocked until boStart is cleared.
    ''' </summary>
    Public Sub Aufruf()
        Com_Pers_Fuellen(com_Pers)

        chk_ohneKZ.Checked = M_Prog.OhneGekennzVV

        oForm.FormEinrichten()

        Try
            ' A stored index beyond the list raises ArgumentOutOfRangeException; the first item is
            ' then used and the stored value reset. While boStart is True, the
            ' SelectedIndexChanged handler does nothing here.
            com_Pers.SelectedIndex = M_Prog.AnzeigeFuerPerson
        Catch ex As Exception
            com_Pers.SelectedIndex = 0
            M_Prog.AnzeigeFuerPerson = 0
        End Try


        ' Applied again after the person selection, so the stored setting is what Daten_einlesen
        ' reads.
        chk_ohneKZ.Checked = M_Prog.OhneGekennzVV

        Daten_einlesen()

        ' Must be cleared before Button_gedrueckt, which returns immediately while boStart is
        ' True.
        boStart = False

        Button_gedrueckt()

        ' Left empty here; Form_Shown fills the header through AnzeigeImHeader.
        Lbl_Name.Text = ""

        Me.Show()
    End Sub

    Private Sub Form_Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        boStart = False
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' CheckedChanged fires only if the value actually changes, so the header is refreshed
        ' explicitly below.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        AnzeigeImHeader()
    End Sub

#End Region

#Region "Einstellungen"

#Region "Daten einlesen"

    Private Sub Daten_einlesen()
        ' Reloads oVV from the database. Code 3 is the side code BalkenKatDiagramm uses for both
        ' sides; 1 and 2 select assets or liabilities in the other charts.
        oVV.Aus_DB_fuellen(False)
        DV = oVV.Get_DataView(3, chk_ohneKZ.Checked, getPersNr)
    End Sub

#End Region

#End Region

#Region "Diagramm"

#Region "Kategorie"

#Region "Balken"

    ''' <summary>
    ''' Draws both sides as stacked bars. Each category becomes its own series and the VermVerb
    ''' column gives the bar positions, so each bar is one side stacked from its categories.
    ''' YneuScalieren True lets the Y range fit the data; False keeps the current range.
    ''' </summary>
    Private Sub BalkenKatDiagramm(ByVal YneuScalieren As Boolean)
        ChartControlPie.Visible = False

        ChartControlBarVV.Visible = True
        ChartControlBarVV.Dock = DockStyle.Fill


        Dim XY As DevExpress.XtraCharts.XYDiagram = ChartControlBarVV.Diagram
        If YneuScalieren = True Then
            XY.AxisY.Range.Auto = True
        Else
            XY.AxisY.Range.Auto = False
        End If

        ChartControlBarVV.SeriesTemplate.PointOptions.Pattern = "{S}" + vbNewLine + "{V}"

        ChartControlBarVV.Titles.Item(0).Text = vbNewLine & "Vermögen und Verbindlichkeiten"
        Dim personenanzahl As Integer = M_Prog.lPers.Count
        If personenanzahl > 1 Then
            ' Subtitle is the combo text without its last character (the person number), trimmed;
            ' for example an item text "alle 0" becomes "alle", which then leaves the subtitle
            ' empty.
            ChartControlBarVV.Titles.Item(1).Text = Trim(Mid(com_Pers.Text, 1, com_Pers.Text.Length - 1))
            If ChartControlBarVV.Titles.Item(1).Text = "alle" Then ChartControlBarVV.Titles.Item(1).Text = ""
        Else
            ChartControlBarVV.Titles.Item(1).Text = ""
        End If

        Dim DT As DataTable
        DT = oVV.Get_KategorienInDT(3, chk_ohneKZ.Checked, getPersNr, True)
        ' Shortens two long category names so the labels fit. DataRow column lookup ignores case
        ' when no exact match exists, so "kategorie" and "Kategorie" address the same column.
        For Each Z As DataRow In DT.Rows
            If Z("kategorie") = "Lebens- und Rentenversicherungen" Then Z("Kategorie") = "Lebens- Rentenversichg."
            If Z("kategorie") = "sonstige Kredite und Darlehen" Then Z("Kategorie") = "so. Kredite u. Darlehen"
        Next
        With ChartControlBarVV
            .DataSource = DT
            .SeriesDataMember = "Kategorie"
            .SeriesTemplate.ArgumentDataMember = "VermVerb"
            .SeriesTemplate.ValueDataMembers.AddRange(New String() {"Betrag"})
            .SeriesTemplate.View = New StackedBarSeriesView
        End With


        Dim Serie As DevExpress.XtraCharts.Series
        Dim View1 As DevExpress.XtraCharts.StackedBarSeriesView

        For Each Serie In ChartControlBarVV.Series
            ' The template view was set to StackedBarSeriesView, so every generated series holds
            ' that view type and the cast holds.
            View1 = Serie.View
            View1.Shadow.Visible = True
        Next Serie

        For Each Serie In ChartControlBarVV.Series
            ' Labels read "category: value" with no decimals, so 12345.6 is shown rounded to 12346
            ' with grouping.
            With Serie.PointOptions
                .Pattern = "{S}: {V}"
                .ValueNumericOptions.Format = NumericFormat.Number
                .ValueNumericOptions.Precision = 0
            End With
        Next Serie

    End Sub

#End Region

#Region "Kuchen-Panel"

    ''' <summary>
    ''' Charts one side by category: verm1verb2 1 means assets and 2 liabilities, choosing titles,
    ''' query and palette. Series come from the VermVerb column and categories become points, so in
    ''' pie mode each category is a slice. rad_Kuchen gives percent labels; rad_Balken gives
    ''' currency labels and one color per bar.
    ''' </summary>
    Private Sub KuchenKatDiagramm(ByVal verm1verb2 As Byte)

        ChartControlBarVV.Visible = False
        ChartControlPie.Visible = True

        ChartControlPie.Dock = DockStyle.Fill

        Dim DT As DataTable

        If verm1verb2 = 1 Then ChartControlPie.Titles.Item(0).Text = vbNewLine & "Vermögen"
        If verm1verb2 = 2 Then ChartControlPie.Titles.Item(0).Text = vbNewLine & "Verbindlichkeiten"

        Dim personenanzahl As Integer = M_Prog.lPers.Count
        If personenanzahl > 1 Then
            ChartControlPie.Titles.Item(1).Text = Trim(Mid(com_Pers.Text, 1, com_Pers.Text.Length - 1))
            If ChartControlPie.Titles.Item(1).Text = "alle" Then ChartControlPie.Titles.Item(1).Text = ""
        Else
            ChartControlPie.Titles.Item(1).Text = ""
        End If

        DT = oVV.Get_KategorienInDT(verm1verb2, chk_ohneKZ.Checked, getPersNr, True)
        ' Only this one name is shortened here, to a label that differs from the one in the
        ' stacked bar chart.
        For Each Z As DataRow In DT.Rows
            If Z("kategorie") = "Lebens- und Rentenversicherungen" Then Z("Kategorie") = "Lebens- u. Rentenversg."

        Next

        ' The template view is switched before binding, so series generated from the template
        ' start with the matching view.
        If rad_Balken.Checked = False Then
            ChartControlPie.SeriesTemplate.ChangeView(ViewType.Pie)
        Else
            ChartControlPie.SeriesTemplate.ChangeView(ViewType.Bar)
        End If

        ChartControlPie.SeriesTemplate.TopNOptions.Enabled = False

        With ChartControlPie
            .DataSource = DT
            .SeriesDataMember = "VermVerb"
            .SeriesTemplate.ArgumentDataMember = "Kategorie"
            .SeriesTemplate.ValueDataMembers.AddRange(New String() {"Betrag"})
            If verm1verb2 = 1 Then ChartControlPie.PaletteName = "Nature Colors"
            If verm1verb2 = 2 Then ChartControlPie.PaletteName = "Civic"
            If rad_Kuchen.Checked = True Then
                PanelKuchenBeschriftung.Enabled = True
                HScrollBar1.Visible = True
                .SeriesTemplate.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent

                ' Both helpers work on Series(0), so they run only after DataSource has produced
                ' series and rely on at least one existing.
                KuchenBetragProzentAnzeige_einstellen()
                PieChartLabelPosition()


                For Each Serie As DevExpress.XtraCharts.Series In .Series
                    Serie.ChangeView(ViewType.Pie)

                    Dim view As DevExpress.XtraCharts.PieSeriesView = Serie.View
                    ' RuntimeExploding lets the user pull single slices out with the mouse.
                    view.RuntimeExploding = True

                    Dim optionsPie As DevExpress.XtraCharts.PiePointOptions = Serie.PointOptions
                    ' Slice labels show the category name and its percentage without decimals.
                    optionsPie.PointView = PointView.ArgumentAndValues

                    Serie.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
                    Serie.PointOptions.ValueNumericOptions.Precision = 0

                    Serie.Label.LineVisible = True
                Next Serie
            End If

            If rad_Balken.Checked = True Then
                PanelKuchenBeschriftung.Enabled = False
                HScrollBar1.Visible = False
                With ChartControlPie
                    For Each Serie As DevExpress.XtraCharts.Series In .Series
                        Serie.ChangeView(ViewType.Bar)

                        Serie.PointOptions.PointView = PointView.Argument
                        Serie.PointOptions.ValueNumericOptions.Format = NumericFormat.Currency
                        Serie.PointOptions.ValueNumericOptions.Precision = 0

                        Serie.Label.LineLength = 8
                        Serie.Label.LineVisible = False

                        ' After ChangeView(Bar) the view is a SideBySideBarSeriesView; ColorEach
                        ' gives each category its own palette color.
                        Dim sideBySideBarSeries As SideBySideBarSeriesView = Serie.View
                        sideBySideBarSeries.ColorEach = True

                    Next
                    ' If the diagram is not an XYDiagram, CType raises InvalidCastException, which
                    ' is swallowed, and the axis settings are skipped.
                    Try

                        CType(.Diagram, XYDiagram).AxisX.Tickmarks.Visible = False

                        CType(.Diagram, XYDiagram).AxisX.Label.Font = New Font("Arial", 9, FontStyle.Regular)
                        ' Tilted 20 degrees so longer category names fit under the bars.
                        CType(.Diagram, XYDiagram).AxisX.Label.Angle = 20
                        CType(.Diagram, XYDiagram).AxisX.Label.Antialiasing = True

                        CType(.Diagram, XYDiagram).AxisY.MinorCount = 1
                        CType(.Diagram, XYDiagram).AxisY.NumericOptions.Format = NumericFormat.Number
                        CType(.Diagram, XYDiagram).AxisY.NumericOptions.Precision = 0

                    Catch ex As Exception
                    End Try
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Charts the single entries of one side (1 assets, 2 liabilities). Names are cut to 20
    ''' characters and the shared template merges small entries into "andere "; pie and bar
    ''' switching follows KuchenKatDiagramm, but bar labels are plain numbers and axis labels are
    ''' tilted 30 degrees.
    ''' </summary>
    Private Sub KuchenDetailDiagramm(ByVal verm1verb2 As Byte)
        ChartControlBarVV.Visible = False
        ChartControlPie.Visible = True

        ChartControlPie.Dock = DockStyle.Fill


        Dim DT As DataTable


        If verm1verb2 = 1 Then ChartControlPie.Titles.Item(0).Text = vbNewLine & "Vermögen"
        If verm1verb2 = 2 Then ChartControlPie.Titles.Item(0).Text = vbNewLine & "Verbindlichkeiten"

        Dim personenanzahl As Integer = M_Prog.lPers.Count
        If personenanzahl > 1 Then
            ChartControlPie.Titles.Item(1).Text = Trim(Mid(com_Pers.Text, 1, com_Pers.Text.Length - 1))
            If ChartControlPie.Titles.Item(1).Text = "alle" Then ChartControlPie.Titles.Item(1).Text = ""
        Else
            ChartControlPie.Titles.Item(1).Text = ""
        End If

        DT = oVV.Get_VVEinzelnInDTFuerDiagramm(verm1verb2, chk_ohneKZ.Checked, getPersNr, True)

        For Each Z As DataRow In DT.Rows
            ' Strings.Left keeps at most 20 characters: a 25-character name loses its last 5,
            ' shorter names stay unchanged, and two names sharing their first 20 characters end up
            ' with the same argument.
            Z("kategorie") = Strings.Left(Z("kategorie").ToString, 20)
        Next


        If rad_Balken.Checked = False Then
            ChartControlPie.SeriesTemplate.ChangeView(ViewType.Pie)
        Else
            ChartControlPie.SeriesTemplate.ChangeView(ViewType.Bar)
        End If

        With ChartControlPie
            .DataSource = DT
            .SeriesDataMember = "VermVerb"
            .SeriesTemplate.ArgumentDataMember = "Kategorie"
            .SeriesTemplate.ValueDataMembers.AddRange(New String() {"Betrag"})
            If verm1verb2 = 1 Then ChartControlPie.PaletteName = "Nature Colors"
            If verm1verb2 = 2 Then ChartControlPie.PaletteName = "Civic"


            ' These TopN settings live on the shared SeriesTemplate; the category charts switch
            ' them off again before binding. Points under 1 % of the total are merged into one
            ' "andere " point; with a
            ' total of 10,000 an item of 80 (0.8 %) is merged.
            ChartControlPie.SeriesTemplate.TopNOptions.Mode = TopNMode.ThresholdPercent
            ChartControlPie.SeriesTemplate.TopNOptions.ThresholdPercent = 1.0
            ChartControlPie.SeriesTemplate.TopNOptions.ShowOthers = True
            ChartControlPie.SeriesTemplate.TopNOptions.OthersArgument = "andere "
            ChartControlPie.SeriesTemplate.TopNOptions.Enabled = True

            If rad_Kuchen.Checked = True Then
                PanelKuchenBeschriftung.Enabled = True
                HScrollBar1.Visible = True
                .SeriesTemplate.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent

                KuchenBetragProzentAnzeige_einstellen()
                PieChartLabelPosition()

                For Each Serie As DevExpress.XtraCharts.Series In .Series
                    Serie.ChangeView(ViewType.Pie)

                    Dim view As DevExpress.XtraCharts.PieSeriesView = Serie.View
                    view.RuntimeExploding = True

                    Dim optionsPie As DevExpress.XtraCharts.PiePointOptions = Serie.PointOptions
                    optionsPie.PointView = PointView.ArgumentAndValues

                    Serie.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
                    Serie.PointOptions.ValueNumericOptions.Precision = 0

                    Serie.Label.LineVisible = True
                Next Serie
            End If

            If rad_Balken.Checked = True Then
                PanelKuchenBeschriftung.Enabled = False
                HScrollBar1.Visible = False
                For Each Serie As DevExpress.XtraCharts.Series In .Series
                    Serie.ChangeView(ViewType.Bar)

                    Serie.PointOptions.PointView = PointView.Argument
                    Serie.PointOptions.ValueNumericOptions.Format = NumericFormat.Number
                    Serie.PointOptions.ValueNumericOptions.Precision = 0

                    Serie.Label.LineLength = 8
                    Serie.Label.LineVisible = False

                    Dim sideBySideBarSeries As SideBySideBarSeriesView = Serie.View
                    sideBySideBarSeries.ColorEach = True

                Next
                Try

                    CType(.Diagram, XYDiagram).AxisX.Tickmarks.Visible = False

                    CType(.Diagram, XYDiagram).AxisX.Label.Font = New Font("Arial", 9, FontStyle.Regular)
                    CType(.Diagram, XYDiagram).AxisX.Label.Angle = 30
                    CType(.Diagram, XYDiagram).AxisX.Label.Antialiasing = True 'Bei 30Grad nötig

                    CType(.Diagram, XYDiagram).AxisY.MinorCount = 1
                    CType(.Diagram, XYDiagram).AxisY.NumericOptions.Format = NumericFormat.Number
                    CType(.Diagram, XYDiagram).AxisY.NumericOptions.Precision = 0

                Catch ex As Exception
                End Try
            End If

        End With
    End Sub

#Region "Interaktion Diagramm"

    Private Sub ChartControl1_CustomDrawSeriesPoint(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.CustomDrawSeriesPointEventArgs)

    End Sub

    ''' <summary>
    ''' ValueAsPercent shows each point as its share of the series total with no decimals: 1234 out
    ''' of 5000 is 24.68 %, shown as 25%.
    ''' </summary>
    Private Sub KuchenBetragProzentAnzeige_einstellen()

        Dim optionsPie As PiePointOptions = ChartControlPie.Series(0).PointOptions
        optionsPie.PercentOptions.ValueAsPercent = True
        SetNumericOptions(ChartControlPie.Series(0), NumericFormat.Percent, 0)
    End Sub

    ''' <summary>
    ''' Sets format and precision of the value labels of one series; used by
    ''' KuchenBetragProzentAnzeige_einstellen.
    ''' </summary>
    Protected Sub SetNumericOptions(ByVal series As Series, ByVal format As NumericFormat, ByVal precision As Integer)
        series.PointOptions.ValueNumericOptions.Format = format
        series.PointOptions.ValueNumericOptions.Precision = precision
    End Sub

#End Region

#End Region

#End Region

#End Region

#Region "Kommentar"


#End Region

#Region "Sonstige Button"
#Region "Überschrift Filter"

    ''' <summary>
    ''' Shows nothing for the first combo item, otherwise the item text without its trailing person
    ''' digit. Lbl_ogV is visible only while chk_ohneKZ is checked.
    ''' </summary>
    Public Sub AnzeigeImHeader()
        ' Anzeige im Header der Überschrift
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Strings.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If

        Lbl_ogV.Visible = chk_ohneKZ.Checked
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        ' Unchecking hides the settings panel through chk_Filter_CheckedChanged.
        chk_Filter.Checked = False
    End Sub


    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        ' Sichtbarkeit der Einstellungen
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        ' Stored so Form_Shown restores the panel state on the next call.
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        ' Clicking the header label or panel toggles the settings panel.
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    Private Sub Lbl_ogV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_ogV.Click, Lbl_Name.Click
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

#End Region

    Private Sub rad_Position_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_innen.CheckedChanged, rad_Aussen.CheckedChanged, rad_Innen2.CheckedChanged
        PieChartLabelPosition()
    End Sub

    ''' <summary>
    ''' Applies the chosen label position to the first series: inside and outside without
    ''' antialiasing, radial with it. Does nothing while boStart is True. The cast to PieSeriesLabel
    ''' expects the pie view.
    ''' </summary>
    Private Sub PieChartLabelPosition()
        If boStart = True Then Exit Sub
        If Rad_innen.Checked = True Then
            Dim series As PieSeriesLabel = Me.ChartControlPie.Series(0).Label
            series.Position = PieSeriesLabelPosition.Inside
            series.Antialiasing = False
        End If
        If rad_Innen2.Checked = True Then
            Dim series As PieSeriesLabel = Me.ChartControlPie.Series(0).Label
            series.Position = PieSeriesLabelPosition.Radial
            series.Antialiasing = True
        End If
        If rad_Aussen.Checked = True Then
            Dim series As PieSeriesLabel = Me.ChartControlPie.Series(0).Label
            series.Position = PieSeriesLabelPosition.Outside
            series.Antialiasing = False
        End If
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        Dim view As PieSeriesView = Me.ChartControlPie.Series(0).View
        ' The scroll value is used directly as the pie rotation in degrees, on the first series
        ' only.
        view.Rotation = HScrollBar1.Value
    End Sub

    Private Sub chk_ohneGKZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneKZ.CheckedChanged
        If boStart = True Then Exit Sub
        ' Stored, then the chart is redrawn with the new filter and the header updated.
        M_Prog.OhneGekennzVV = chk_ohneKZ.Checked
        Button_gedrueckt()
        AnzeigeImHeader()
    End Sub

    Private Sub LiB_Pers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If boStart = True Then Exit Sub
        ' Stored as Byte; CByte raises OverflowException for an index above 255.
        M_Prog.AnzeigeFuerPerson = CByte(com_Pers.SelectedIndex)
        Button_gedrueckt()
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Person number taken from the last character of the combo text: an item ending in "3" gives
    ''' 3. Only a single digit is read; a non-digit last character makes Convert.ToInt16 raise
    ''' FormatException.
    ''' </summary>
    Private ReadOnly Property getPersNr As Object
        Get
            Return Convert.ToInt16(Strings.Right(com_Pers.Text, 1))
        End Get
    End Property

#End Region

#Region " Bottom Buttons "

    Private Sub but_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Drucken.Click
        'Drucken erfolgt mit dem Control selbst->aktives Diagramm herausfinden
        Dim aktDiagram As Object = Nothing
        ' The pie control serves four of the five chart modes, so only rad_VV selects the bar
        ' control.
        If rad_VV.Checked = True Then
            aktDiagram = ChartControlBarVV
        End If
        If rad_VermKat.Checked = True Then
            aktDiagram = ChartControlPie
        End If
        If rad_VerbKat.Checked = True Then
            aktDiagram = ChartControlPie
        End If
        If rad_Verm.Checked = True Then
            aktDiagram = ChartControlPie
        End If
        If rad_Verb.Checked = True Then
            aktDiagram = ChartControlPie
        End If
        'Spätgebunden darauf zugreifen
        aktDiagram.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom

        ' The chosen chart is handed to Class_Druckvorschau, which shows the print preview.
        Dim dp As New Class_Druckvorschau(aktDiagram, False, "", "")
        dp.but_ZeigeDruckvorschau()
        dp = Nothing


    End Sub

#Region "Button&Radio Gruppe"

    ''' <summary>
    ''' Switching radios raises CheckedChanged for the button losing and the one gaining the check;
    ''' only the checked sender redraws, so each switch draws once.
    ''' </summary>
    Private Sub CheckButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_VerbKat.CheckedChanged, rad_VermKat.CheckedChanged, rad_VV.CheckedChanged, rad_Verm.CheckedChanged, rad_Verb.CheckedChanged
        If boStart = True Then Exit Sub
        ' Button checked
        If DirectCast(sender, RadioButton).Checked = True Then Button_gedrueckt()
    End Sub
    Private Sub rad_BalkenKuchen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Balken.CheckedChanged, rad_Kuchen.CheckedChanged
        ' No boStart check is needed here because Button_gedrueckt returns on its own while
        ' boStart is True.
        If DirectCast(sender, RadioButton).Checked = True Then
            ' funzt immer, wenn geklickt wird
            Button_gedrueckt()
        End If
    End Sub
    ''' <summary>
    ''' Central redraw, called by every settings handler; the checked chart radio selects the
    ''' routine and side code.
    ''' </summary>
    Private Sub Button_gedrueckt()
        If boStart = True Then Exit Sub
        If rad_VV.Checked = True Then
            PanelKuchenBeschriftung.Enabled = False
            HScrollBar1.Visible = False
            PanelKuchenBalken.Visible = False
            BalkenKatDiagramm(True)
        End If
        If rad_VermKat.Checked = True Then
            PanelKuchenBalken.Visible = True
            KuchenKatDiagramm(1)
        End If
        If rad_VerbKat.Checked = True Then
            PanelKuchenBalken.Visible = True
            KuchenKatDiagramm(2)
        End If
        If rad_Verm.Checked = True Then
            PanelKuchenBeschriftung.Enabled = True
            HScrollBar1.Visible = True
            PanelKuchenBalken.Visible = True
            KuchenDetailDiagramm(1)
        End If
        If rad_Verb.Checked = True Then
            PanelKuchenBeschriftung.Enabled = True
            HScrollBar1.Visible = True
            PanelKuchenBalken.Visible = True
            KuchenDetailDiagramm(2)
        End If
        ' Ties the rotation scrollbar to the label panel, which the chart routines enable only in
        ' pie mode; for example, category mode with bars disables the panel, so the scrollbar is
        ' hidden.
        HScrollBar1.Visible = PanelKuchenBeschriftung.Enabled

    End Sub

#End Region

    Private Sub chk_overlapping_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_overlapping.CheckedChanged
        Try

            ' Any exception is ignored, for example when no series exists or the label is not a
            ' PieSeriesLabel in bar mode.
            CType(ChartControlPie.Series(0).Label, PieSeriesLabel).OverlappingOptions.ResolveOverlapping = chk_overlapping.Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub but_EinstOhneKZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinstOhneKZ.Click
        ' After the modal dialog closes, data is reloaded from the database and the chart redrawn
        ' so changes made in the dialog show up.
        Dim form As New Form_Uebersicht_Nicht_Mitzaehlen
        form.ShowDialog()
        form.Dispose()
        Daten_einlesen()
        Button_gedrueckt()
    End Sub


    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the page vvdiagramme.htm of the help file found at M_Prog.HilfePfad.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "vvdiagramme.htm")
    End Sub
#End Region


End Class
