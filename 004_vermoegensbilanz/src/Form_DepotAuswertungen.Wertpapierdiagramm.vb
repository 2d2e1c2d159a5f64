' Prepares the securities table oDE.DTDEGES for display and binds it to two charts and a grid.
' WPs_Diagramm adds Gewinn and Verlust columns to the table, shortens and numbers the names, and
' computes each row's return. It then sorts the rows into DV, binds four bar series of
' ChartControlWPs to DV's columns, and sums the table into one "Gesamt" point per series in
' ChartControl3. The same three radio buttons pick which series both charts show. The two
' CustomDrawSeries handlers colour the series by name, and DataGrid_WPs_Einstellung binds DGV1 to
' the same DV, whose negative cells DGV1_CellFormatting paints red.
Imports DevExpress.XtraCharts

Partial Public Class Form_DepotAuswertungen
    Inherits System.Windows.Forms.Form

#Region "Methoden --> "

    ''' <summary>
    ''' Builds the per-security chart and the totals chart from oDE.DTDEGES. It adds columns to that
    ''' table, so the table must not already hold columns named Gewinn or Verlust, or Columns.Add
    ''' throws on a second run against the same table.
    ''' </summary>
    Private Sub WPs_Diagramm()

        With ChartControlWPs
            ' The leading line break puts an empty line above the title text.
            CType(.Titles.Item(0), ChartTitle).Text = vbCrLf & "Wertentwicklung der Wertpapiere im Bestand"

            CType(.Titles.Item(1), ChartTitle).Text = Ueberschrift

            With .Legend
                .Visible = True
            End With
            ' Hides the Y axis title and empties its text, so only the chart titles describe the
            ' values.
            DirectCast(CType(CType(.Diagram, XYDiagram).AxisY, Axis).Title, TitleBase).Visible = False
            CType(CType(CType(.Diagram, XYDiagram).AxisY, Axis).Title, Title).Text = ""

            Dim oSerie As Series
            ' Clears earlier value bindings so that the AddRange calls below bind exactly one
            ' column per series, even when the chart is rebuilt.
            For Each oSerie In .Series
                oSerie.ValueDataMembers.Clear()
            Next

            ''//// Spalt für Gewinn/Verlust hinzufügen
            Dim oCO As DataColumn
            ' Because of DefaultValue 0, rows already in the table start with 0 in the new column.
            ' The loop below then replaces that with the split gain or loss.
            oCO = New DataColumn
            With oCO
                .DataType = GetType(Double)
                .AllowDBNull = True
                .Caption = "Gewinn"
                .ColumnName = "Gewinn"
                .DefaultValue = 0
            End With
            oDE.DTDEGES.Columns.Add(oCO)

            oCO = New DataColumn
            With oCO
                .DataType = GetType(Double)
                .AllowDBNull = True
                .Caption = "Verlust"
                .ColumnName = "Verlust"
                .DefaultValue = 0
            End With
            oDE.DTDEGES.Columns.Add(oCO)

            '' Bezeichnung kürzen
            Dim oDRow As DataRow
            ' Cuts each name to its first 13 characters, so "Deutsche Telekom AG" becomes
            ' "Deutsche Tele" and shorter names stay as they are.
            For Each oDRow In oDE.DTDEGES.Rows
                oDRow("txt_Bezeichnung") = Mid(CStr(oDRow("txt_Bezeichnung")), 1, 13)

                '//// Berechnung der Rendite
                If oDRow("wae_Investiert") <> 0 Then
                    ' Return as a fraction: a loss of -200 on 1000 invested gives -0.2, which the
                    ' grid later shows as -20.0 %. When nothing is invested, dbl_Rendite keeps
                    ' whatever value it had.
                    oDRow("dbl_Rendite") = oDRow("wae_GewinnVerlust") / oDRow("wae_Investiert")
                End If


                '//// Eintragen von Gewinn/Verlust
                If oDRow("wae_GewinnVerlust") > 0 Then
                    ' A positive result goes only into Gewinn and Verlust becomes null, so the
                    ' security gets a bar in just one of the two series. A loss keeps its negative
                    ' sign, so its bar points below zero.
                    oDRow("Gewinn") = oDRow("wae_GewinnVerlust")
                    oDRow("Verlust") = DBNull.Value
                End If

                If oDRow("wae_GewinnVerlust") < 0 Then
                    oDRow("Verlust") = oDRow("wae_GewinnVerlust")
                    oDRow("Gewinn") = DBNull.Value

                End If

                '//// wenn Wert gleich null, dann setzte dort eine Null ein --> mit der kann, in der Grafik, gerechnet werden
                If oDRow("wae_GewinnVerlust") = 0 Then
                    oDRow("Verlust") = 0
                    oDRow("Gewinn") = 0
                End If

            Next

            ''//Gleiche Bezeichnungen durchnummerieren
            Dim BezAlt As String = ""
            Dim BezNeu As String = ""
            Dim Zaehler As Integer = 0
            ' Each name is compared with the unnumbered name of the row before, so only
            ' neighbouring duplicates get numbered. The counter is never reset: names A, A, B, B
            ' become A, A1, B, B2. This keeps the argument labels on the qualitative axis apart.
            For Each oDRow In oDE.DTDEGES.Rows
                BezNeu = oDRow("txt_Bezeichnung")
                If oDRow("txt_Bezeichnung") = BezAlt Then
                    Zaehler += 1
                    oDRow("txt_Bezeichnung") += Zaehler.ToString
                End If

                BezAlt = BezNeu
            Next

            ''Neuer Dataview erzeugen
            DV = New DataView(oDE.DTDEGES)

            ''//Sortierkriterien abprüfen
            If rad_sortBez.Checked = True Then
                DV.Sort = "txt_Bezeichnung"
            End If

            If Rad_SortGV.Checked = True Then
                DV.Sort = "wae_GewinnVerlust DESC"
            End If

            If rad_SortGVP.Checked = True Then
                DV.Sort = "dbl_Rendite DESC"
            End If

            ' The chart and, later, DGV1 both read DV, so the grid shows the same order as the
            ' bars.
            .DataSource = DV

            ''//Serie anlegen
            Dim oSer As Series
            ' Each series takes its argument from the numbered short name and its value from one
            ' column of DV. The series must already exist in the designer under these names, or
            ' Item fails.
            oSer = .Series.Item("Investiert")
            With oSer

                .ArgumentScaleType = ScaleType.Qualitative
                .ArgumentDataMember = "txt_Bezeichnung"
                .ValueDataMembers.AddRange(New String() {"wae_investiert"})
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            End With
            oSer = Nothing

            ''//Serie anlegen
            oSer = .Series.Item("Stand")
            With oSer

                .ArgumentScaleType = ScaleType.Qualitative
                .ArgumentDataMember = "txt_Bezeichnung"
                .ValueDataMembers.AddRange(New String() {"wae_Stand"})
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            End With
            oSer = Nothing


            ''//Serie anlegen
            oSer = .Series.Item("Gewinn")
            With oSer

                .ArgumentScaleType = ScaleType.Qualitative
                .ArgumentDataMember = "txt_Bezeichnung"
                .ValueDataMembers.AddRange(New String() {"Gewinn"})
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            End With
            oSer = Nothing

            ''//Serie anlegen
            oSer = .Series.Item("Verlust")
            With oSer

                .ArgumentScaleType = ScaleType.Qualitative
                .ArgumentDataMember = "txt_Bezeichnung"
                .ValueDataMembers.AddRange(New String() {"Verlust"})
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            End With
            oSer = Nothing

            ' The same three-way choice is applied again to ChartControl3 further down, so both
            ' charts always show the same series.
            If rad_wpsInvSt.Checked = True Then
                .Series.Item("Investiert").Visible = True
                .Series.Item("Stand").Visible = True
                .Series.Item("Gewinn").Visible = False
                .Series.Item("Verlust").Visible = False
            End If

            If rad_wpsGV.Checked = True Then
                .Series.Item("Investiert").Visible = False
                .Series.Item("Stand").Visible = False
                .Series.Item("Gewinn").Visible = True
                .Series.Item("Verlust").Visible = True
            End If

            If rad_wpsBeides.Checked = True Then
                .Series.Item("Investiert").Visible = True
                .Series.Item("Stand").Visible = True
                .Series.Item("Gewinn").Visible = True
                .Series.Item("Verlust").Visible = True
            End If

        End With

        ''Prüfung max Anzahl übergeben von Labels
        If DV.Count > 6 Then
            chk_LabelGrad.Checked = True
        Else
            chk_LabelGrad.Checked = False
        End If

        ''//Gesamtdiagramm
        With ChartControl3
            ' Resetting the title each run keeps the percentage from being appended again on every
            ' rebuild.
            CType(.Titles.Item(1), ChartTitle).Text = "Veränderung: "

            .Legend.Visible = True
            DirectCast(CType(CType(.Diagram, XYDiagram).AxisX, Axis).Title, TitleBase).Visible = False

            Dim oSerieGesamt As Series
            For Each oSerieGesamt In .Series
                oSerieGesamt.ValueDataMembers.Clear()
            Next

            Dim Werte(0) As Object
            Dim Summe As Object
            Dim SummeInvestiert As Decimal
            Dim SummeGV As Decimal

            ''//Summe Investiert
            Summe = oDE.DTDEGES.Compute("SUM (wae_Investiert)", "")
            If IsNumeric(Summe) Then
                Werte(0) = Summe
                SummeInvestiert = CDec(Summe)
            Else
                Werte(0) = 0
                SummeInvestiert = 0
            End If

            ' Removes the points from every series before the new totals are added, so repeated
            ' runs do not pile up "Gesamt" points.
            For Each oSerieGesamt In .Series
                oSerieGesamt.Points.Clear()
            Next

            .Series.Item("Investiert").Points.Add(New SeriesPoint("Gesamt", Werte))

            ''//Summe Stand
            Summe = oDE.DTDEGES.Compute("SUM (wae_Stand)", "")
            If IsNumeric(Summe) Then
                Werte(0) = Summe
            Else
                Werte(0) = 0
            End If
            .Series.Item("Stand").Points.Add(New SeriesPoint("Gesamt", Werte))

            ''//Summe Gewinn/Verlust
            Summe = oDE.DTDEGES.Compute("SUM (wae_GewinnVerlust)", "")
            If IsNumeric(Summe) Then
                Werte(0) = Summe
                SummeGV = CDec(Summe)
            Else
                Werte(0) = 0
                SummeGV = 0
            End If

            ' A positive total goes into the Gewinn series. A zero or negative total goes into
            ' Verlust, so exactly one of the two gets a point.
            If Werte(0) > 0 Then
                .Series.Item("Gewinn").Points.Add(New SeriesPoint("Gesamt", Werte))
            Else
                .Series.Item("Verlust").Points.Add(New SeriesPoint("Gesamt", Werte))
            End If

            ''//Veränderung in Prozent
            If SummeGV <> 0 Then
                Try
                    CType(.Titles.Item(1), ChartTitle).Text &= FormatNumber(SummeGV * 100 / SummeInvestiert) & "%"
                Catch ex As Exception
                    CType(.Titles.Item(1), ChartTitle).Text = ""
                End Try
            End If

            If rad_wpsInvSt.Checked = True Then
                .Series.Item("Investiert").Visible = True
                .Series.Item("Stand").Visible = True
                .Series.Item("Gewinn").Visible = False
                .Series.Item("Verlust").Visible = False
            End If

            If rad_wpsGV.Checked = True Then
                .Series.Item("Investiert").Visible = False
                .Series.Item("Stand").Visible = False
                .Series.Item("Gewinn").Visible = True
                .Series.Item("Verlust").Visible = True
            End If

            If rad_wpsBeides.Checked = True Then
                .Series.Item("Investiert").Visible = True
                .Series.Item("Stand").Visible = True
                .Series.Item("Gewinn").Visible = True
                .Series.Item("Verlust").Visible = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Colours the four series of ChartControlWPs by name. Each gets a left-to-right gradient
    ''' between two shades, plus a darker border and label colour. The casts assume the series use
    ''' bar views. A series with any other name keeps its default look.
    ''' </summary>
    Private Sub ChartControl2_CustomDrawSeries(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.CustomDrawSeriesEventArgs) Handles ChartControlWPs.CustomDrawSeries

        Dim bo As BarDrawOptions
        Dim rgfo As RectangleGradientFillOptions
        Select Case e.Series.Name

            Case "Investiert"
                e.SeriesDrawOptions.Color = Color.FromArgb(237, 185, 84)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(209, 150, 35)
                bo.Border.Color = Color.FromArgb(179, 127, 28)
                e.Series.Label.TextColor = Color.FromArgb(179, 127, 28)

            Case "Stand"
                e.SeriesDrawOptions.Color = Color.FromArgb(184, 83, 46)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(157, 62, 27)
                bo.Border.Color = Color.FromArgb(128, 48, 19)
                e.Series.Label.TextColor = Color.FromArgb(128, 48, 19)

            Case "Gewinn"
                e.SeriesDrawOptions.Color = Color.FromArgb(143, 199, 63)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(106, 171, 14)
                bo.Border.Color = Color.FromArgb(86, 141, 7)
                e.Series.Label.TextColor = Color.FromArgb(86, 141, 7)
            Case "Verlust"
                e.SeriesDrawOptions.Color = Color.FromArgb(232, 115, 69)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(203, 80, 31)
                bo.Border.Color = Color.FromArgb(168, 64, 22)
                e.Series.Label.TextColor = Color.FromArgb(168, 64, 22)

        End Select

    End Sub

    ''' <summary>
    ''' Uses the same palette as the ChartControlWPs handler, so the totals chart matches the
    ''' per-security bars colour for colour.
    ''' </summary>
    Private Sub ChartControl3_CustomDrawSeries(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.CustomDrawSeriesEventArgs) Handles ChartControl3.CustomDrawSeries
        Dim bo As BarDrawOptions
        Dim rgfo As RectangleGradientFillOptions
        Select Case e.Series.Name

            Case "Investiert"
                e.SeriesDrawOptions.Color = Color.FromArgb(237, 185, 84)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(209, 150, 35)
                bo.Border.Color = Color.FromArgb(179, 127, 28)
                e.Series.Label.TextColor = Color.FromArgb(179, 127, 28)

            Case "Stand"
                e.SeriesDrawOptions.Color = Color.FromArgb(184, 83, 46)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(157, 62, 27)
                bo.Border.Color = Color.FromArgb(128, 48, 19)
                e.Series.Label.TextColor = Color.FromArgb(128, 48, 19)

            Case "Gewinn"
                e.SeriesDrawOptions.Color = Color.FromArgb(143, 199, 63)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(106, 171, 14)
                bo.Border.Color = Color.FromArgb(86, 141, 7)
                e.Series.Label.TextColor = Color.FromArgb(86, 141, 7)
            Case "Verlust"
                e.SeriesDrawOptions.Color = Color.FromArgb(232, 115, 69)
                bo = CType(e.SeriesDrawOptions, BarDrawOptions)
                rgfo = CType(bo.FillStyle.Options, RectangleGradientFillOptions)

                bo.FillStyle.FillMode = FillMode.Gradient
                rgfo.GradientMode = RectangleGradientMode.LeftToRight
                rgfo.Color2 = Color.FromArgb(203, 80, 31)
                bo.Border.Color = Color.FromArgb(168, 64, 22)
                e.Series.Label.TextColor = Color.FromArgb(168, 64, 22)

        End Select
    End Sub

    ''' <summary>
    ''' Binds DGV1 to DV as set by WPs_Diagramm, and shows only return, gain or loss, and name. It
    ''' reads those columns by name, so DV must hold dbl_Rendite, wae_GewinnVerlust and
    ''' txt_Bezeichnung.
    ''' </summary>
    Private Sub DataGrid_WPs_Einstellung()

        '' Bind Datasource data
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV1.Handle
        DGV1.DataSource = Me.DV

        With Me.DGV1
            '// Steuerung der Gitteransicht
            '//Zeilenhöhe bestimmen
            .RowTemplate.Height = 18

            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False

            .MultiSelect = False

            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False

            '// Tooltip Hilfe einschalten
            .ShowCellToolTips = True

            ' The columns that the binding above created stay in the grid. The loop below hides
            ' all of them, and only three are shown again.
            .AutoGenerateColumns = False

            '' Anzeige aller Spalten auf unsichtbar stellen
            Dim oDataGridViewColumn As DataGridViewColumn
            For Each oDataGridViewColumn In .Columns
                oDataGridViewColumn.Visible = False
            Next

            ''// Rendite
            With .Columns("dbl_Rendite")
                ' DisplayIndex sets the left-to-right order: return, then gain or loss, then name.
                .DisplayIndex = 1
                .Visible = True
                .Width = 60
                '''----------Text im Textfeld rechts ausrichten 
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The % in this format multiplies by 100, so a stored -0.2 is shown as "-20.0 %".
                .DefaultCellStyle.Format = "###0.0 %"
                .HeaderText = "G/V %"

            End With

            ''//Gewinn/Verlust
            With .Columns("wae_GewinnVerlust")
                .DisplayIndex = 2
                .Visible = True
                .Width = 60
                '''----------Text im Textfeld rechts ausrichten 
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "n" shows the amount with group separators and two decimals.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "G/V €"
            End With

            ''//Bezeichnung
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 3
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Wertpapier"
                ' Fill lets the name column take the width the two fixed 60-pixel columns leave
                ' free.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With


        End With
    End Sub

    ''' <summary>
    ''' Paints negative return and gain-or-loss cells red, including when the row is selected.
    ''' Column names are lower-cased before comparing, so the match does not depend on case. Null
    ''' cells are skipped before the numeric comparison, so rows without a value keep the default
    ''' colour.
    ''' </summary>
    Private Sub DGV1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV1.CellFormatting

        ''//Format für Rendite
        If LCase(DGV1.Columns(e.ColumnIndex).Name) = "dbl_rendite" Then
            If Not e.Value Is DBNull.Value Then
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If

        ''//Format für Gewinn/Verlust
        If LCase(DGV1.Columns(e.ColumnIndex).Name) = "wae_gewinnverlust" Then
            If Not e.Value Is DBNull.Value Then
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If

    End Sub

#End Region
End Class
