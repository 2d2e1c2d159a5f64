' Shows household-book income or expenses grouped by category over a chosen date range, as a list,
' four total fields and one of three chart layouts. Aufruf sets up the form, fills the date
' pickers from the first and last booking dates supplied by oHH, loads the data and then shows the
' form. Daten_holen is the central refresh: it reloads dt for the current range and type, then
' refills the list, the totals and the chart option that is checked. The period options set both
' pickers while ZeitraumButtonKlicking is raised, so the pickers' own handlers neither switch to
' the individual range nor reload a second time. A context-menu entry hands the selected
' category's monthly average to a dialog that stores it as a flat amount.
Imports SoftwareFX.ChartFX.Lite

Public Class Form_HHAuswertung
    Dim oHH As New Class_Haushaltsbuch
    Dim oFen As New Class_Fenster(Me)
    ''' <summary>
    ''' Category table from the last Daten_holen; the list reads it by column name, the charts by
    ''' position (0 name, 1 monthly average, 3 total).
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Stays True until the end of Aufruf, so most CheckedChanged and ValueChanged handlers do
    ''' nothing while the form is being set up.
    ''' </summary>
    Dim start As Boolean = True
    Dim einmal As Boolean = True
    ''' <summary>
    ''' Raised while a period option writes both pickers, so each picker's ValueChanged skips its
    ''' own reload and leaves rad_ind unchecked.
    ''' </summary>
    Dim ZeitraumButtonKlicking As Boolean = False


    Sub Aufruf()
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        ListView_einrichten()
        ' The full table is loaded only while it has no columns, so later calls reuse the data
        ' already loaded.
        If oHH.Get_DT.Columns.Count = 0 Then
            oHH.DT_aus_DB_fuellen(False)
        End If

        ZeitraumButtonKlicking = True
        Dim von As Date
        Dim bis As Date
        Call oHH.ErstesLetztesDatum(von, bis)
        ' When the first booking is less than 30 days old, the current-month option is checked.
        ' Its handler is not guarded by start, so it sets the pickers and loads data immediately;
        ' the lines below then overwrite the pickers.
        If DateDiff(DateInterval.Day, von, Today) < 30 Then
            rad_AktMonat.Checked = True
        End If

        ' The start date is moved back to the first of its month. For example, a first booking on
        ' the 17th becomes the 1st of that month.
        dtp_von.Value = DateSerial(von.Year, von.Month, 1)
        dtp_von.Tag = DateSerial(von.Year, von.Month, 1)
        dtp_bis.Value = DateSerial(bis.Year, bis.Month, bis.Day)
        dtp_bis.Tag = DateSerial(bis.Year, bis.Month, bis.Day)
        ZeitraumButtonKlicking = False

        Call Daten_holen()
        Call ZeitraumButtonsDeaktivieren()

        ' start is cleared only after the form is shown, so user changes are handled only from
        ' then on.
        Show()

        start = False
    End Sub

    Private Sub ListView_einrichten()
        With LiV_KatEinAus
            ' Clear removes columns as well as items. The four columns match the order of the
            ' sub-items added in Listview_fuellen.
            .Clear()
            .Columns.Add("Kategorie", 177, HorizontalAlignment.Left)
            .Columns.Add("monatl. DS", 90, HorizontalAlignment.Right)
            .Columns.Add("% Anteil", 70, HorizontalAlignment.Right)
            .Columns.Add("Gesamt", 90, HorizontalAlignment.Right)
        End With
    End Sub

    Private Sub Daten_holen()
        Dim eart As Byte
        ' The value 1 requests income categories and 2 requests expense categories from oHH.
        If rad_Ein.Checked Then eart = 1 Else eart = 2
        Call oHH.DT_aus_DB_fuellen_KATEGORIEN(dtp_von.Value, dtp_bis.Value, eart)
        dt = oHH.Get_DT_KAT
        Listview_fuellen()

        Dim Aus As Double, Ein As Double, AusMon As Double, EinMon As Double
        ' Fills all four ByRef totals, for income and for expenses, whichever type option is
        ' checked.
        Call oHH.KategorieSummen(dtp_von.Value, dtp_bis.Value, EinMon, AusMon, Ein, Aus)
        txt_Aus.Text = FormatNumber(Aus)
        txt_Ein.Text = FormatNumber(Ein)
        txt_AusMon.Text = FormatNumber(AusMon)
        txt_EinMon.Text = FormatNumber(EinMon)

        ' Only the chart layout that is currently checked is redrawn.
        If Rad_Chart1.Checked Then Call Chart_fuellen1()
        If rad_chart2.Checked Then Call Chart_fuellen2()
        If rad_ChartBalken.Checked Then Call Chart_fuellen3()
    End Sub

    Private Sub Listview_fuellen()
        LiV_KatEinAus.Items.Clear()
        Dim lvi As ListViewItem
        For Each rowl As DataRow In dt.Rows
            lvi = New ListViewItem(rowl.Item("txt_Kategorie").ToString)
            lvi.SubItems.Add(FormatNumber(rowl.Item("montlDS")))
            ' The "p" format multiplies by 100, so 0.25 is shown as 25 percent in the current
            ' culture's format.
            lvi.SubItems.Add(Format(rowl.Item("Prozent"), "p"))
            lvi.SubItems.Add(FormatNumber(rowl.Item("Gesamt")))
            ' The DataRow is kept in Tag for the item. The menu handler reads the shown texts
            ' instead.
            lvi.Tag = rowl
            LiV_KatEinAus.Items.Add(lvi)
        Next
    End Sub

    Private Sub Chart_fuellen1()
        Chart1.ClearData(CType(67108864, SoftwareFX.ChartFX.Lite.ClearDataFlag))
        Chart1.Stacked = SoftwareFX.ChartFX.Lite.Stacked.Normal
        Chart1.Gallery = SoftwareFX.ChartFX.Lite.Gallery.Pie
        Chart1.PointLabels = True
        With Chart1
            ' One series with one point per category. Legend texts are cut to 15 characters, and a
            ' DBNull total leaves its point without a value.
            .OpenData(SoftwareFX.ChartFX.Lite.COD.Values, 1, dt.Rows.Count)
            For i As Integer = 0 To dt.Rows.Count - 1
                .SerLeg(i) = Strings.Left(CStr(dt.Rows(i).Item(0)), 15)
                If Not IsDBNull(dt.Rows(i).Item(3)) Then
                    .Value(0, i) = CDbl(dt.Rows(i).Item(3))
                End If
            Next
            .SerLegBox = True
            .LegendBox = False
            .CloseData(SoftwareFX.ChartFX.Lite.COD.Values)
            .RecalcScale()
        End With
    End Sub

    Private Sub Chart_fuellen2()
        Chart1.ClearData(CType(67108864, SoftwareFX.ChartFX.Lite.ClearDataFlag))
        Chart1.Stacked = SoftwareFX.ChartFX.Lite.Stacked.Normal
        Chart1.Gallery = SoftwareFX.ChartFX.Lite.Gallery.Pie
        Chart1.PointLabels = True
        With Chart1
            .OpenData(SoftwareFX.ChartFX.Lite.COD.Values, 1, dt.Rows.Count)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Unlike Chart_fuellen1, the names are also set as point legends, and both legend
                ' boxes stay hidden.
                .Legend(i) = Strings.Left(CStr(dt.Rows(i).Item(0)), 15)
                .SerLeg(i) = Strings.Left(CStr(dt.Rows(i).Item(0)), 15)
                If Not IsDBNull(dt.Rows(i).Item(3)) Then
                    .Value(0, i) = CDbl(dt.Rows(i).Item(3))
                End If
            Next
            .SerLegBox = False
            .LegendBox = False
            .CloseData(SoftwareFX.ChartFX.Lite.COD.Values)
            .RecalcScale()
        End With
    End Sub

    Private Sub Chart_fuellen3()
        With Chart1
            Chart1.ClearData(CType(67108864, SoftwareFX.ChartFX.Lite.ClearDataFlag))
            .Stacked = SoftwareFX.ChartFX.Lite.Stacked.No
            .Gallery = SoftwareFX.ChartFX.Lite.Gallery.Bar
            .PointLabels = False
            .Grid = CType(1, SoftwareFX.ChartFX.Lite.ChartGrid)
            .AxisY.Grid.Style = Drawing2D.DashStyle.Dot
            .AxisY.Grid.Color = Color.FromName("Control")
            .AxisX.Gridlines = False
        End With
        With Chart1
            ' Here each category is a series with two points: point 0 is the monthly average
            ' (column 1) and point 1 is the total (column 3). For example, three categories give
            ' three bars in each of the two groups named by Legend(0) and Legend(1).
            .OpenData(SoftwareFX.ChartFX.Lite.COD.Values, dt.Rows.Count, 2)
            For n As Integer = 0 To dt.Rows.Count - 1
                .SerLeg(n) = Strings.Left(CStr(dt.Rows(n).Item(0)), 15)
                If Not IsDBNull(dt.Rows(n).Item(1)) Then
                    .Value(n, 0) = CDbl(dt.Rows(n).Item(1))
                End If
                If Not IsDBNull(dt.Rows(n).Item(3)) Then
                    .Value(n, 1) = CDbl(dt.Rows(n).Item(3))
                End If
            Next
            .Legend(0) = "monatl. Durchschnitt"
            .Legend(1) = "Gesamt"
            .SerLegBox = True
            .LegendBox = False
            .CloseData(SoftwareFX.ChartFX.Lite.COD.Values)
            .RecalcScale()
        End With
    End Sub

    Private Sub AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.Click
        '     Als Pauschale in regelm. Einnahmen/Ausgaben übertragen
        Dim Kategorie As String = ""
        Dim Bezeichnung As String = ""
        Dim Betrag As Decimal
        Dim ea As M_Prog.eAbsender
        If DSZeileGewaehlt(LiV_KatEinAus, Kategorie, Bezeichnung, Betrag, ea) Then
            Dim x As New Form_EinAusPauschDialog
            ' DSZeileGewaehlt always returns an empty Bezeichnung, so the text becomes "Pauschale:
            ' " followed by the category name.
            If Bezeichnung = "" Then Bezeichnung = "Pauschale: " & Kategorie Else Bezeichnung = "Pauschale: " & Bezeichnung
            x.CreateNew2(ea, Kategorie, Bezeichnung, Betrag)
            ' Any result other than Abbruch counts as saved.
            If x.Result <> M_Prog.eAenderArt.Abbruch Then
                MessageBox.Show("Pauschalbetrag wurde im Bereich ""Regelmäßige Einnahmen / Ausgaben"" hinzugefügt", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            x.Dispose()
        End If
    End Sub
    Private Function DSZeileGewaehlt(ByVal lv As ListView, ByRef Kategorie As String, ByRef Bezeichnung As String, ByRef Betrag As Decimal, ByRef ea As M_Prog.eAbsender) As Boolean
        '   wird von "Als Pauschale in regelm. Einnahmen/Ausgaben übertragen" aufgerufen
        '   gibt TRUE zurück, wenn eine LView-Zeile gewählt und die Daten ausgelesen wurden
        '   übergibt die LV-Zeilen-Daten als ByRef Parameter (mit Ausnahme von Bezeichnung = "")
        Try
            ' The loop returns on the first selected item, so with several items selected only the
            ' first one is used.
            For i As Integer = 0 To lv.SelectedItems.Count - 1
                Dim lvi As ListViewItem = lv.SelectedItems(i)
                ' The amount is parsed back from the formatted monthly-average text, using the
                ' current culture. A parse failure is caught below and reported as a generic
                ' error.
                Betrag = CDec(lvi.SubItems(1).Text)
                Kategorie = lvi.SubItems(0).Text.ToString
                Bezeichnung = ""
                If rad_Ein.Checked Then ea = M_Prog.eAbsender.Einnahme Else ea = M_Prog.eAbsender.Ausgabe
                Return True
            Next
            MessageBox.Show("Sie haben keine Auswahl getroffen." + vbNewLine + vbNewLine + "Bitte wählen Sie aus der Liste einen Eintrag aus, indem Sie mit der Maus auf eine Zeile klicken.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub chk_Gitter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Gitter.CheckedChanged
        ' Toggles the grid on every change instead of reading chk_Gitter.Checked.
        LiV_KatEinAus.GridLines = Not LiV_KatEinAus.GridLines
    End Sub

    ''' <summary>
    ''' Fires both when rad_Ein is checked and when it is unchecked, so switching the type in either
    ''' direction reloads once.
    ''' </summary>
    Private Sub rad_Ein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Ein.CheckedChanged
        If start Then Exit Sub
        Daten_holen()
    End Sub

    Private Sub Rad_Chart1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Chart1.CheckedChanged
        If start Then Exit Sub
        ' Unchecking also raises the event, so only the newly checked layout redraws. It uses the
        ' existing dt without a reload.
        If Not Rad_Chart1.Checked Then Exit Sub
        Call Chart_fuellen1()
    End Sub

    Private Sub rad_chart2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_chart2.CheckedChanged
        If start Then Exit Sub
        If Not rad_chart2.Checked Then Exit Sub
        Call Chart_fuellen2()
    End Sub

    Private Sub rad_ChartBalken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_ChartBalken.CheckedChanged
        If start Then Exit Sub
        If Not rad_ChartBalken.Checked Then Exit Sub
        Call Chart_fuellen3()
    End Sub

    Private Sub but_23D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_23D.Click
        Chart1.Chart3D = Not Chart1.Chart3D
    End Sub

    ''' <summary>
    ''' An N-month option is enabled only if the first day of the month N months back is not earlier
    ''' than the first booking month. For example, in June with the first booking in February: 3
    ''' months back is 1 March, so the option is enabled; 6 months back is 1 December, so it is
    ''' disabled. DateSerial carries month values of zero or below into the previous year.
    ''' </summary>
    Private Sub ZeitraumButtonsDeaktivieren()
        Dim von As Date
        Dim bis As Date
        Call oHH.ErstesLetztesDatum(von, bis)
        von = DateSerial(von.Year, von.Month, 1)

        If DateSerial(Today.Year, Today.Month - 12, 1) < von Then
            rad_12M.Enabled = False
        Else
            rad_12M.Enabled = True
        End If
        If DateSerial(Today.Year, Today.Month - 6, 1) < von Then
            rad_6M.Enabled = False
        Else
            rad_6M.Enabled = True
        End If
        If DateSerial(Today.Year, Today.Month - 3, 1) < von Then
            rad_3M.Enabled = False
        Else
            rad_3M.Enabled = True
        End If
        If DateSerial(Today.Year, Today.Month - 2, 1) < von Then
            rad_2M.Enabled = False
        Else
            rad_2M.Enabled = True
        End If
        If DateSerial(Today.Year, Today.Month - 1, 1) < von Then
            rad_1M.Enabled = False
        Else
            rad_1M.Enabled = True
        End If
    End Sub

    Private Sub dtp_von_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_von.ValueChanged
        If start Then Exit Sub
        If ZeitraumButtonKlicking Then Exit Sub
        ' A manual date change selects the individual range. The period option checked before is
        ' unchecked, and its handler exits on Not Checked.
        rad_ind.Checked = True
        Call Daten_holen()
    End Sub

    Private Sub dtp_bis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_bis.ValueChanged
        If start Then Exit Sub
        If ZeitraumButtonKlicking Then Exit Sub
        rad_ind.Checked = True
        Call Daten_holen()
    End Sub

    Private Sub rad_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_all.CheckedChanged
        If Not rad_all.Checked Then Exit Sub
        If rad_ind.Checked Then Exit Sub
        ZeitraumButtonKlicking = True
        ' First spans 100 years up to tomorrow; Today.Day + 1 rolls over, so the 31st gives the
        ' 1st of the next month.
        dtp_von.Value = DateSerial(Today.Year - 100, Today.Month, 1)
        dtp_bis.Value = DateSerial(Today.Year, Today.Month, Today.Day + 1)
        If start Then Exit Sub
        Dim von As Date
        Dim bis As Date
        oHH.ErstesLetztesDatum(von, bis)
        ' If the data begins later than that span, the pickers are narrowed to the first booking
        ' month through the last booking date.
        If DateSerial(von.Year, von.Month, 1) > dtp_von.Value Then
            dtp_von.Value = DateSerial(von.Year, von.Month, 1)
            dtp_bis.Value = DateSerial(bis.Year, bis.Month, bis.Day)
        End If
        Call Daten_holen()
        ZeitraumButtonKlicking = False
    End Sub

    Private Sub rad_AktMonat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_AktMonat.CheckedChanged
        If Not rad_AktMonat.Checked Then Exit Sub
        If rad_ind.Checked Then Exit Sub
        ZeitraumButtonKlicking = True
        dtp_von.Value = DateSerial(Today.Year, Today.Month, 1)
        ' Day 0 of the next month is the last day of the current month; in a February of a leap
        ' year this gives the 29th.
        dtp_bis.Value = DateSerial(Today.Year, Today.Month + 1, 0)
        Call Daten_holen()
        ZeitraumButtonKlicking = False
    End Sub

    Private Sub rad_1M_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_1M.CheckedChanged
        If Not rad_1M.Checked Then Exit Sub
        If rad_ind.Checked Then Exit Sub
        ZeitraumButtonKlicking = True
        ' Covers the whole previous calendar month. In March it runs from 1 February to the last
        ' day of February, and in January the month 0 rolls back to December of the previous year.
        dtp_von.Value = DateSerial(Today.Year, Today.Month - 1, 1)
        dtp_bis.Value = DateSerial(Today.Year, Today.Month, 0)
        If start Then Exit Sub
        Call Daten_holen()
        ZeitraumButtonKlicking = False
    End Sub

    Private Sub rad_2M_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_2M.CheckedChanged
        If Not rad_2M.Checked Then Exit Sub
        If rad_ind.Checked Then Exit Sub
        ZeitraumButtonKlicking = True
        ' The same pattern covers the N full months before the current month. Day 0 of the current
        ' month is the last day of the previous month.
        dtp_von.Value = DateSerial(Today.Year, Today.Month - 2, 1)
        dtp_bis.Value = DateSerial(Today.Year, Today.Month, 0)
        If start Then Exit Sub
        Call Daten_holen()
        ZeitraumButtonKlicking = False
    End Sub

    Private Sub rad_3M_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_3M.CheckedChanged
        If Not rad_3M.Checked Then Exit Sub
        If rad_ind.Checked Then Exit Sub
        ZeitraumButtonKlicking = True
        dtp_von.Value = DateSerial(Today.Year, Today.Month - 3, 1)
        dtp_bis.Value = DateSerial(Today.Year, Today.Month, 0)
        If start Then Exit Sub
        Call Daten_holen()
        ZeitraumButtonKlicking = False
    End Sub

    Private Sub rad_6M_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_6M.CheckedChanged
        If Not rad_6M.Checked Then Exit Sub
        If rad_ind.Checked Then Exit Sub
        ZeitraumButtonKlicking = True
        dtp_von.Value = DateSerial(Today.Year, Today.Month - 6, 1)
        dtp_bis.Value = DateSerial(Today.Year, Today.Month, 0)
        If start Then Exit Sub
        Call Daten_holen()
        ZeitraumButtonKlicking = False
    End Sub

    Private Sub rad_12M_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_12M.CheckedChanged
        If Not rad_12M.Checked Then Exit Sub
        If rad_ind.Checked Then Exit Sub
        ZeitraumButtonKlicking = True
        dtp_von.Value = DateSerial(Today.Year, Today.Month - 12, 1)
        dtp_bis.Value = DateSerial(Today.Year, Today.Month, 0)
        If start Then Exit Sub
        Call Daten_holen()
        ZeitraumButtonKlicking = False
    End Sub

End Class
