' Shows a yearly chart of monthly booking totals for one customer, filtered by person, account,
' year and a checkbox whose value is passed inverted to the loader. Aufruf prepares the filters,
' then Tabelle_Einlesen fetches the year's rows into MyTableEinAusReal through
' Class_EinAus_Umsaetze, and Chart_fuellen sums that table by month into four chart series. Every
' filter change repeats the same load-then-draw pair, so Chart_fuellen must always run after
' Tabelle_Einlesen. The boStart flag blocks these reloads while Aufruf is still setting controls,
' and chk_Ueberschuss only switches which pair of series is visible, without reloading.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting

Public Class Form_EinAusJahresuebersicht
    Private boStart As Boolean = True 'zur Feststellung, dass noch nicht geladen wird
    Private oEA As Class_EinAus
    ''' <summary>
    ''' Window helper, used here only to fill the account list from SQL.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Rows of the last load. Each Tabelle_Einlesen replaces it completely, and only Chart_fuellen
    ''' reads it, expecting the columns Datum, EinAus and Netto.
    ''' </summary>
    Private MyTableEinAusReal As New DataTable
    Private DV As DataView

    ''' <summary>
    ''' InitializeComponent has to run first because PanelUEBS, which gets the vertical gradient, is
    ''' created there.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    ''' <summary>
    ''' Entry point that sets up the filters, loads and draws once, then shows the form non-modally.
    ''' While boStart is still True, each control change below raises its handler, which exits at
    ''' once, so the data is loaded only once, at the explicit call further down.
    ''' </summary>
    Public Sub Aufruf()
        chk_ohneVarEA.Checked = False
        M_Prog.Com_Pers_Fuellen(com_Pers) 'bestimme Personen
        ' Lists the contract numbers of the current customer whose linked VermVerb row has a fixed
        ' lon_Art value; the customer ID is embedded in braces as a GUID literal.
        Dim strSQL As String = "  SELECT Vertrag.txt_Vertragsnummer AS KONTO " & _
            " FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " & _
            " WHERE (VermVerb.lon_Art=102010100)" & _
            " AND Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}"
        ' The True and "alles" arguments go to the helper; getKontoNr later treats the entry text
        ' "alles" as no account filter.
        oForm.ListeInListBoxLaden(lib_Konten, strSQL, True, "alles")
        ' Selects the first entry while boStart is still True, so its change handler does not
        ' reload.
        lib_Konten.SelectedIndex = 0
        ' Defaults to the current year, again without triggering a reload.
        Nud_Jahr.Value = Today.Year
        Tabelle_Einlesen()
        Chart_fuellen()
        ' Called directly so the series visibility matches the checkbox from the start; this
        ' handler has no boStart guard.
        chk_Ueberschuss_CheckedChanged(Nothing, Nothing)
        ChartControlJahr.Dock = DockStyle.Fill
        ' Cleared only after the first load, so later filter changes do trigger reloads.
        boStart = False
        Me.Show()

    End Sub

    ''' <summary>
    ''' Loads the selected year's rows for the chosen person and account. Both this form and the
    ''' main form are disabled during the query and re-enabled in Finally, so they come back even if
    ''' the load throws.
    ''' </summary>
    Public Sub Tabelle_Einlesen()
        M_Prog.MainForm.Enabled = False : Me.Enabled = False
        Try
            Dim oEAU As New Class_EinAus_Umsaetze
            ' The checkbox value is negated before it is passed. getPersNr and getKontoNr supply
            ' the person byte and the account string, which is empty when all accounts are
            ' selected.
            oEAU.Umsaetze_ermitteln(Nud_Jahr.Value, CByte(getPersNr), CStr(getKontoNr), Not chk_ohneVarEA.Checked, 0, False, False)
            MyTableEinAusReal = oEAU.Get_DT_Umsaetze
        Finally
            M_Prog.MainForm.Enabled = True : Me.Enabled = True
        End Try
    End Sub

    Private Sub Chart_ZS_fuellen()

    End Sub

    ''' <summary>
    ''' Sums Netto amounts by calendar month and fills four series with twelve points each: series 0
    ''' holds sums of rows with EinAus True, series 1 sums of the other rows, series 2 the positive
    ''' monthly difference and series 3 the negative one.
    ''' </summary>
    Private Sub Chart_fuellen()

        ' Upper bound 12 gives indices 0 to 12, so Date.Month can index directly and slot 0 stays
        ' unused. Only the month is used, so rows are grouped by month whatever their year.
        Dim myART(12) As Decimal
        Dim myART2(12) As Decimal
        For Each MyRowEinAusReal As Data.DataRow In MyTableEinAusReal.Rows
            ' Datum must hold a date. Each row adds to exactly one of the two arrays, chosen by
            ' EinAus.
            Dim dat As Date = MyRowEinAusReal("Datum")
            If MyRowEinAusReal("EinAus") = True Then
                myART(dat.Month) += MyRowEinAusReal("Netto")
            Else
                myART2(dat.Month) += MyRowEinAusReal("Netto")
            End If
        Next


        ChartControlJahr.Dock = DockStyle.Fill
        ChartControlJahr.Titles(0).Text = vbCrLf & "Jahresübersicht " & Nud_Jahr.Value.ToString

        ' Each point value is a one-element Double array because SeriesPoint takes its values as
        ' an array; the Decimal sums are converted on assignment.
        Dim value1(0) As Double : Dim value2(0) As Double : Dim value3(0) As Double : Dim value4(0) As Double : Dim value5(0) As Double : Dim value6(0) As Double : Dim value7(0) As Double
        Dim value8(0) As Double : Dim value9(0) As Double : Dim value10(0) As Double : Dim value11(0) As Double : Dim value12(0) As Double
        Dim valueM1(0) As Double : Dim valueM2(0) As Double : Dim valueM3(0) As Double : Dim valueM4(0) As Double : Dim valueM5(0) As Double : Dim valueM6(0) As Double : Dim valueM7(0) As Double
        Dim valueM8(0) As Double : Dim valueM9(0) As Double : Dim valueM10(0) As Double : Dim valueM11(0) As Double : Dim valueM12(0) As Double

        Dim diff1(0) As Double : Dim diff2(0) As Double : Dim diff3(0) As Double : Dim diff4(0) As Double : Dim diff5(0) As Double : Dim diff6(0) As Double : Dim diff7(0) As Double
        Dim diff8(0) As Double : Dim diff9(0) As Double : Dim diff10(0) As Double : Dim diff11(0) As Double : Dim diff12(0) As Double
        Dim diff1m(0) As Double : Dim diff2m(0) As Double : Dim diff3m(0) As Double : Dim diff4m(0) As Double : Dim diff5m(0) As Double : Dim diff6m(0) As Double : Dim diff7m(0) As Double
        Dim diff8m(0) As Double : Dim diff9m(0) As Double : Dim diff10m(0) As Double : Dim diff11m(0) As Double : Dim diff12m(0) As Double


        value1(0) = myART(1)
        value2(0) = myART(2)
        value3(0) = myART(3)
        value4(0) = myART(4)
        value5(0) = myART(5)
        value6(0) = myART(6)
        value7(0) = myART(7)
        value8(0) = myART(8)
        value9(0) = myART(9)
        value10(0) = myART(10)
        value11(0) = myART(11)
        value12(0) = myART(12)

        valueM1(0) = myART2(1)
        valueM2(0) = myART2(2)
        valueM3(0) = myART2(3)
        valueM4(0) = myART2(4)
        valueM5(0) = myART2(5)
        valueM6(0) = myART2(6)
        valueM7(0) = myART2(7)
        valueM8(0) = myART2(8)
        valueM9(0) = myART2(9)
        valueM10(0) = myART2(10)
        valueM11(0) = myART2(11)
        valueM12(0) = myART2(12)

        ' Difference per month. For example, March with 1500 in EinAus True rows and 2000 in the
        ' others gives -500.
        diff1(0) = myART(1) - myART2(1)
        diff2(0) = myART(2) - myART2(2)
        diff3(0) = myART(3) - myART2(3)
        diff4(0) = myART(4) - myART2(4)
        diff5(0) = myART(5) - myART2(5)
        diff6(0) = myART(6) - myART2(6)
        diff7(0) = myART(7) - myART2(7)
        diff8(0) = myART(8) - myART2(8)
        diff9(0) = myART(9) - myART2(9)
        diff10(0) = myART(10) - myART2(10)
        diff11(0) = myART(11) - myART2(11)
        diff12(0) = myART(12) - myART2(12)

        ' A negative difference moves to the m array and the positive value is set to zero, so
        ' March in the example plots 0 in series 2 and -500 in series 3. A positive difference
        ' leaves the m value at its default 0, so each month shows a bar in at most one of the two
        ' difference series.
        If diff1(0) < 0 Then
            diff1m(0) = diff1(0)
            diff1(0) = 0
        End If
        If diff2(0) < 0 Then
            diff2m(0) = diff2(0)
            diff2(0) = 0
        End If
        If diff3(0) < 0 Then
            diff3m(0) = diff3(0)
            diff3(0) = 0
        End If
        If diff4(0) < 0 Then
            diff4m(0) = diff4(0)
            diff4(0) = 0
        End If
        If diff5(0) < 0 Then
            diff5m(0) = diff5(0)
            diff5(0) = 0
        End If
        If diff6(0) < 0 Then
            diff6m(0) = diff6(0)
            diff6(0) = 0
        End If
        If diff7(0) < 0 Then
            diff7m(0) = diff7(0)
            diff7(0) = 0
        End If
        If diff8(0) < 0 Then
            diff8m(0) = diff8(0)
            diff8(0) = 0
        End If
        If diff9(0) < 0 Then
            diff9m(0) = diff9(0)
            diff9(0) = 0
        End If
        If diff10(0) < 0 Then
            diff10m(0) = diff10(0)
            diff10(0) = 0
        End If
        If diff11(0) < 0 Then
            diff11m(0) = diff11(0)
            diff11(0) = 0
        End If
        If diff12(0) < 0 Then
            diff12m(0) = diff12(0)
            diff12(0) = 0
        End If

        With ChartControlJahr
            ' Clearing first stops repeated redraws from adding a second set of twelve points.
            .Series(0).Points.Clear()
            .Series(1).Points.Clear()
            .Series(2).Points.Clear()
            .Series(3).Points.Clear()


            ' The point arguments are German month abbreviations and form the X-axis categories.
            ' All four series use the same labels in the same order, so their bars line up.
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Jan", value1))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Febr", value2))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("März", value3))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("April", value4))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Mai", value5))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juni", value6))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juli", value7))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Aug", value8))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Sept", value9))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Okt", value10))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Nov", value11))
            .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Dez", value12))

            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Jan", valueM1))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Febr", valueM2))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("März", valueM3))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("April", valueM4))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Mai", valueM5))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juni", valueM6))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juli", valueM7))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Aug", valueM8))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Sept", valueM9))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Okt", valueM10))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Nov", valueM11))
            .Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Dez", valueM12))

            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Jan", diff1))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Febr", diff2))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("März", diff3))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("April", diff4))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Mai", diff5))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juni", diff6))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juli", diff7))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Aug", diff8))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Sept", diff9))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Okt", diff10))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Nov", diff11))
            .Series(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Dez", diff12))

            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Jan", diff1m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Febr", diff2m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("März", diff3m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("April", diff4m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Mai", diff5m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juni", diff6m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Juli", diff7m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Aug", diff8m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Sept", diff9m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Okt", diff10m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Nov", diff11m))
            .Series(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Dez", diff12m))

        End With

    End Sub

    ''' <summary>
    ''' Same reload-then-redraw pattern as the other filter handlers, skipped while Aufruf is still
    ''' setting up.
    ''' </summary>
    Private Sub lib_Konten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lib_Konten.SelectedIndexChanged
        If boStart Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Tabelle_Einlesen()
        Chart_fuellen()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If boStart Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Tabelle_Einlesen()
        Chart_fuellen()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub chk_ohneVarEA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ohneVarEA.CheckedChanged
        If boStart Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Tabelle_Einlesen()
        Chart_fuellen()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Nud_Jahr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nud_Jahr.ValueChanged
        If boStart Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Tabelle_Einlesen()
        Chart_fuellen()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Takes only the last character of the combo text as the person number, so the text must end
    ''' in a single digit or the conversion throws.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property
    ''' <summary>
    ''' Maps the "alles" entry to an empty string; any other text is passed on as the contract
    ''' number.
    ''' </summary>
    Private ReadOnly Property getKontoNr()
        Get
            If Me.lib_Konten.Text = "alles" Then
                Return ""
            Else
                Return Me.lib_Konten.Text
            End If
        End Get
    End Property
    ''' <summary>
    ''' Shared by both arrow images. It toggles the filter panel between a collapsed width of 10 and
    ''' an expanded width of 150, using 50 as the threshold, and shows only the arrow that matches
    ''' the new state.
    ''' </summary>
    Private Sub PictureBoxlire_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxLI.MouseClick, PictureBoxRE.MouseClick
        With Panel_Wahl
            If .Width > 50 Then
                .Width = 10
                PictureBoxRE.Visible = False
                PictureBoxLI.Visible = True
            Else
                .Width = 150
                PictureBoxRE.Visible = True
                PictureBoxLI.Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints the chart through an XtraPrinting preview on A4 portrait, with the page dialog
    ''' enabled and custom left and right margins.
    ''' </summary>
    Private Sub but_Drucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Drucken.Click
        ' Zoom mode scales the chart to the printable area instead of printing it at screen size.
        ChartControlJahr.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Dim ps As New PrintingSystem
        Dim link As PrintableComponentLink = New PrintableComponentLink(ps)

        link.Landscape = False

        link.PaperKind = System.Drawing.Printing.PaperKind.A4
        link.EnablePageDialog = True
        link.Margins.Left = 100
        link.Margins.Right = 80


        ' Hides a set of preview commands by numeric ID; where the same ID is set twice, the later
        ' call decides.
        With ps
            ' Customize command visibility in Print Preview.
            If (ps.GetCommandVisibility(CType(24, PrintingSystemCommand)) <> CommandVisibility.None) Then
                ps.SetCommandVisibility(CType(24, PrintingSystemCommand), CommandVisibility.None)
            End If
            .SetCommandVisibility(CType(24, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(21, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(22, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(56, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(57, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(10, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(1, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(51, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(4, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(1, PrintingSystemCommand), CommandVisibility.All)
        End With

        ' The component must be attached before CreateDocument builds the pages shown in the
        ' preview.
        link.Component = ChartControlJahr

        link.CreateDocument()

        ' ShowDialog blocks until the preview closes, so the link and the printing system are
        ' disposed only after use.
        CType(ps.PreviewFormEx, System.Windows.Forms.Form).ShowDialog(Me)
        link.Dispose()
        ps.Dispose()

    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the jahresuebersicht.htm topic inside the help file at M_Prog.HilfePfad.
        System.Windows.Forms.Help.ShowHelp(Me, M_Prog.HilfePfad, "jahresuebersicht.htm")
    End Sub

    ''' <summary>
    ''' Switches between the raw pair (series 0 and 1) and the difference pair (series 2 and 3).
    ''' Exactly one pair is visible at a time, and no data is reloaded.
    ''' </summary>
    Private Sub chk_Ueberschuss_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Ueberschuss.CheckedChanged
        If chk_Ueberschuss.Checked = False Then
            ChartControlJahr.Series(2).Visible = False
            ChartControlJahr.Series(3).Visible = False
            ChartControlJahr.Series(0).Visible = True
            ChartControlJahr.Series(1).Visible = True
        Else
            ChartControlJahr.Series(2).Visible = True
            ChartControlJahr.Series(3).Visible = True
            ChartControlJahr.Series(0).Visible = False
            ChartControlJahr.Series(1).Visible = False
        End If
    End Sub
End Class
