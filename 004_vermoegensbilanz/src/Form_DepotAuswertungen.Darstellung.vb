' Shows the depot's securities in a list view and controls how a chart of them is drawn and
' printed. The two list view fill methods first clear the list and build its groups, then add one
' item per DataTable row. Each item joins the group whose name equals a text column of its row.
' The chart handlers switch every series between bar and pie views and set pie label positions and
' X-axis label slant. Print export works on a titled clone, so the on-screen chart keeps its
' hidden titles.
Imports System.Data.OleDb
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Printing

Partial Public Class Form_DepotAuswertungen
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Builds the groups from the 'Sicherheit' rows of Listen in byt_Nr order, then files each row
    ''' of DT_LiVRisiko under the group whose name matches its txt_Text column.
    ''' </summary>
    Sub DatenInListView_Einlesen_Sicherheit()

        ' Clearing both collections lets the method be called again without stacking duplicate
        ' groups or items.
        Me.LiV_Liste.Items.Clear()
        Me.LiV_Liste.Groups.Clear()

        '*****************************************************
        ' Geldanlagen mit Risiko

        ' Sortierung der Gruppen

        Dim SQL As String = " Select txt_Text From Listen WHERE txt_kategorie = 'Sicherheit' ORDER BY byt_Nr"
        Dim cmd As OleDbCommand = New OleDbCommand(SQL, oDB.Conn)
        Dim reader As OleDbDataReader = Nothing
        Try
            ' Opens the connection only if needed, but the Finally always closes it, even when it
            ' was already open on entry.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()

            reader = cmd.ExecuteReader()

            ' Disposes the reader before the Finally closes the connection.
            Using reader

                Dim group As ListViewGroup

                Do While reader.Read()

                    group = New ListViewGroup
                    group.Header = CStr(reader("txt_Text"))
                    ' The name must equal the text, because items look up their group by name
                    ' further down.
                    group.Name = CStr(reader("txt_Text"))

                    Me.LiV_Liste.Groups.Add(group)

                Loop

            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try

        '*****************************************************
        ' aktuelle WP-Daten einlesen


        Try


            ' Suppresses redrawing while items are added; the Finally calls EndUpdate, so the list
            ' redraws even after an error.
            Me.LiV_Liste.BeginUpdate()

            Dim itm As ListViewItem

            For Each row As DataRow In DT_LiVRisiko.Rows

                itm = New ListViewItem(row("txt_Bezeichnung").ToString)
                ' FormatNumber with no arguments uses the regional number settings, so the same
                ' value shows different separators under different cultures.
                itm.SubItems.Add(FormatNumber(row("wae_WertAktuell")))
                ' Groups.Item(String) returns Nothing when no group has that name, so such an item
                ' is added without a group.
                itm.Group = Me.LiV_Liste.Groups.Item(row("txt_Text").ToString)

                Me.LiV_Liste.Items.Add(itm)

            Next


        Catch ex As System.Exception
            ' Items added before the failing row stay in the list.
            Call Class_Fehler.Fehler(ex)
        Finally
            Me.LiV_Liste.EndUpdate()
        End Try

    End Sub

    '*****************************************************
    ' Geldanlagen

    Sub DatenInListView_Einlesen_WPArt()

        ' Same pattern as the safety view, but the eight groups are fixed here and must match
        ' txt_WPArt values exactly, including case and spacing.
        Me.LiV_Liste.Items.Clear()
        Me.LiV_Liste.Groups.Clear()

        '*****************************************************
        ' Geldanlagen
        Dim grp As ListViewGroup

        grp = New ListViewGroup
        grp.Header = "Festverz. WP"
        grp.Name = "Festverz. WP"
        Me.LiV_Liste.Groups.Add(grp)

        grp = New ListViewGroup
        grp.Header = "Aktien"
        grp.Name = "Aktien"
        Me.LiV_Liste.Groups.Add(grp)

        grp = New ListViewGroup
        grp.Header = "Fonds"
        grp.Name = "Fonds"
        Me.LiV_Liste.Groups.Add(grp)

        grp = New ListViewGroup
        grp.Header = "geschlossene Fonds"
        grp.Name = "geschlossene Fonds"
        Me.LiV_Liste.Groups.Add(grp)

        grp = New ListViewGroup
        grp.Header = "Zertifikate"
        grp.Name = "Zertifikate"
        Me.LiV_Liste.Groups.Add(grp)

        grp = New ListViewGroup
        grp.Header = "Optionsscheine"
        grp.Name = "Optionsscheine"
        Me.LiV_Liste.Groups.Add(grp)

        grp = New ListViewGroup
        grp.Header = "Beteiligungen"
        grp.Name = "Beteiligungen"
        Me.LiV_Liste.Groups.Add(grp)

        grp = New ListViewGroup
        grp.Header = "Sonstige"
        grp.Name = "Sonstige"
        Me.LiV_Liste.Groups.Add(grp)

        '*****************************************************
        ' aktuelle WP-Daten einlesen

        Try

            Me.LiV_Liste.BeginUpdate()

            Dim itm As ListViewItem

            For Each row As DataRow In DT_LiVWPArt.Rows

                itm = New ListViewItem(row("txt_Bezeichnung").ToString)
                itm.SubItems.Add(FormatNumber(row("wae_WertAktuell")))
                ' A txt_WPArt value outside the eight names gives Nothing here, and the item stays
                ' ungrouped.
                itm.Group = Me.LiV_Liste.Groups.Item(row("txt_WPArt").ToString)

                Me.LiV_Liste.Items.Add(itm)

            Next

        Catch ex As System.Exception
            Call Class_Fehler.Fehler(ex)
        Finally
            Me.LiV_Liste.EndUpdate()
        End Try

    End Sub


    '*************************************************
    ' Druckexport Branche

    Private Sub but_DruckExport_Branche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DruckExport_Branche.Click

        '*************************************************
        ' Qualität für Druckexport höherer dpi verbessern

        Dim objTempChart As ChartControl
        ' Prints from a clone so the zoom mode and visible titles never reach the on-screen chart;
        ' the Finally disposes the clone whether or not the preview succeeds.
        objTempChart = ChartControl1.Clone

        Try
        With objTempChart

            .OptionsPrint.SizeMode = PrintSizeMode.Zoom

            ' Needs at least two titles on the chart; with fewer, the item access throws before
            ' any preview appears.
            .Titles.Item(0).Text = Me.Label_Uebs_BLS.Text
            .Titles.Item(1).Text = Ueberschrift

            .Titles.Item(0).Visible = True
            .Titles.Item(1).Visible = True
            .Update()

            '********************************************************
            ' Druckvorschau aufrufen

            Dim Me_Druckvorschau As New Class_Druckvorschau(objTempChart, True, "", "")

            ' The preview runs on the clone, so it has to finish before the Finally disposes it.
            Call Me_Druckvorschau.but_ZeigeDruckvorschau()

            Me_Druckvorschau = Nothing

        End With
        Finally
            objTempChart.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Switches every series between a bar view with currency labels (checked) and a pie view with
    ''' percent labels (unchecked).
    ''' </summary>
    Private Sub chk_Charttyp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_BalkenBR.CheckedChanged

        With ChartControl1

            If chk_BalkenBR.Checked = True Then

                Dim myseries As Series

                For Each myseries In .Series

                    ' After ChangeView(ViewType.Bar) the view is a SideBySideBarSeriesView, which
                    ' the cast further down relies on.
                    myseries.ChangeView(ViewType.Bar)
                    myseries.PointOptions.PointView = PointView.Argument
                    myseries.PointOptions.ValueNumericOptions.Format = NumericFormat.Currency
                    myseries.PointOptions.ValueNumericOptions.Precision = 0

                    myseries.Label.LineVisible = False

                    ' ColorEach gives each bar its own colour instead of one colour per series.
                    CType(myseries.View, SideBySideBarSeriesView).ColorEach = True
                Next

                Try

                    ' The diagram is an XYDiagram only when the series are bar views; any
                    ' exception in this block is caught and the rest of the styling is skipped.
                    CType(.Diagram, XYDiagram).AxisX.Tickmarks.Visible = False

                    CType(.Diagram, XYDiagram).AxisX.Label.Font = New Font("Arial", 9, FontStyle.Regular)
                    CType(.Diagram, XYDiagram).AxisY.MinorCount = 1

                    CType(.Diagram, XYDiagram).AxisY.NumericOptions.Format = NumericFormat.Number
                    CType(.Diagram, XYDiagram).AxisY.NumericOptions.Precision = 0

                    Dim ser As Series
                    For Each ser In .Series
                        If ser.Visible = True Then
                            ' Any visible series with more than six points, e.g. seven branches,
                            ' checks the slant box, which raises its CheckedChanged and tilts the
                            ' labels by 30 degrees. Fewer points never uncheck it.
                            If ser.Points.Count > 6 Then
                                chk_LSB_schraeg.Checked = True
                            End If
                        End If
                    Next

                Catch ex As System.Exception

                End Try

                ' The slant option only makes sense for the X axis of the bar view, so it is shown
                ' here and hidden in pie mode.
                Me.chk_LSB_schraeg.Visible = True

            Else

                Dim myseries As Series

                For Each myseries In .Series

                    myseries.ChangeView(ViewType.Pie)
                    myseries.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
                    myseries.PointOptions.ValueNumericOptions.Precision = 0

                    myseries.Label.LineVisible = True

                    ' Adds the series title only once, so toggling back and forth does not pile up
                    ' titles; it is created hidden.
                    If CType(myseries.View, PieSeriesView).Titles.Count = 0 Then
                        CType(myseries.View, PieSeriesView).Titles.Add(New SeriesTitle)
                        CType(myseries.View, PieSeriesView).Titles.Item(0).Visible = False
                        CType(myseries.View, PieSeriesView).Titles.Item(0).Text = "{s}"
                        CType(myseries.View, PieSeriesView).Titles.Item(0).Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                    End If
                    ' Lets the user pull single slices out of the pie at runtime.
                    CType(myseries.View, PieSeriesView).RuntimeExploding = True
                    ' The cast to PiePointOptions holds only after ChangeView(ViewType.Pie) above.
                    CType(myseries.PointOptions, PiePointOptions).PointView = PointView.ArgumentAndValues

                Next
                Me.chk_LSB_schraeg.Visible = False
            End If

        End With

        ' The on-screen chart always hides both titles; only the print clone shows them.
        ChartControl1.Titles.Item(0).Visible = False
        ChartControl1.Titles.Item(1).Visible = False

    End Sub

    Private Sub ChartControl1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChartControl1.MouseClick
    End Sub

    ''' <summary>
    ''' Label position handlers change pie series only; bar series are left as they are. Outside,
    ''' radial and tangent turn antialiasing on, inside turns it off.
    ''' </summary>
    Private Sub AussenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AussenToolStripMenuItem.Click

        With ChartControl1
            Dim myseries As Series

            For Each myseries In .Series

                If TypeOf (myseries.View) Is PieSeriesView Then

                    CType(myseries.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Outside
                    CType(myseries.Label, PieSeriesLabel).Antialiasing = True

                End If

            Next
        End With

    End Sub

    Private Sub InnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InnenToolStripMenuItem.Click

        With ChartControl1
            Dim myseries As Series

            For Each myseries In .Series

                If TypeOf (myseries.View) Is PieSeriesView Then

                    CType(myseries.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Inside
                    CType(myseries.Label, PieSeriesLabel).Antialiasing = False

                End If

            Next
        End With

    End Sub

    ''' <summary>
    ''' Same as the outside handler, but with radial label placement.
    ''' </summary>
    Private Sub InnenRadialToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InnenRadialToolStripMenuItem.Click

        With ChartControl1
            Dim myseries As Series

            For Each myseries In .Series

                If TypeOf (myseries.View) Is PieSeriesView Then

                    CType(myseries.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Radial
                    CType(myseries.Label, PieSeriesLabel).Antialiasing = True

                End If

            Next
        End With

    End Sub

    ''' <summary>
    ''' Same pattern as the other position handlers, with tangent labels.
    ''' </summary>
    Private Sub InnenTangendToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With ChartControl1
            Dim myseries As Series

            For Each myseries In .Series

                If TypeOf (myseries.View) Is PieSeriesView Then

                    CType(myseries.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Tangent
                    CType(myseries.Label, PieSeriesLabel).Antialiasing = True

                End If

            Next
        End With

    End Sub

    ''' <summary>
    ''' The cast to XYDiagram holds only in bar mode, which is the only mode in which this checkbox
    ''' is visible.
    ''' </summary>
    Private Sub chk_LSB_schraeg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_LSB_schraeg.CheckedChanged

        If chk_LSB_schraeg.Checked = True Then
            CType(ChartControl1.Diagram, XYDiagram).AxisX.Label.Angle = 30
            CType(ChartControl1.Diagram, XYDiagram).AxisX.Label.Antialiasing = True
        Else
            CType(ChartControl1.Diagram, XYDiagram).AxisX.Label.Angle = 0
            CType(ChartControl1.Diagram, XYDiagram).AxisX.Label.Antialiasing = False
        End If

    End Sub


    ''' <summary>
    ''' Fixed order: the data must be prepared before the chart, the chart before its date axis, and
    ''' the refresh before the grid settings; the wait cursor covers the whole sequence.
    ''' </summary>
    Private Sub Chart_WPs()

        Me.Cursor = Cursors.WaitCursor
        TabControl.SelectedTab = TabControl.TabPages("TabPage_WPs")
        Daten_WPs_aufbereiten()
        WPs_Diagramm()
        x_Datumsachse_einrichten()
        ChartControl_DE.RefreshData()
        DataGrid_WPs_Einstellung()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Daten_WPs_aufbereiten()

        ' The data work is left to oDE; this form only starts it.
        oDE.Daten_WPs_ermitteln()

    End Sub

End Class
