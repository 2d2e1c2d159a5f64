' Builds the data behind the securities form's charts and binds ChartControl1 to it.
' WertChart_DatenAufbereiten merges transactions, closing prices, currency quotes and income into
' the shared table DTDE. Through the sorted view dvDTDE it carries values forward, computes
' position value and cash balance, and drops rows with repeated timestamps.
' StueckChart_DatenAufbereiten reuses DTDE for a holdings-per-date series. The two binding methods
' point the series named "Series 1" to "Series 4" and "Umsatz" at copies or tables of the price
' grids DGV_Kurse and DGV_WKurse.
#Region " Imports / Options "

Imports DevExpress.XtraCharts
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Drawing
Imports System.Drawing.Printing

#End Region

Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

#Region " Range Bar "

    ''' <summary>
    ''' Fills DTDE from four sources, each row tagged with Art 2 or 3. Four passes over the
    ''' date-sorted view then fill in the missing values and compute Gesamt, CashSaldo and GesamtmC.
    ''' Duplicate timestamps are removed last, so dvDTDE is ready for the chart.
    ''' </summary>
    Private Sub WertChart_DatenAufbereiten()

        ' Bereitet die Datenliste für das Wertchart auf 
        Dim Z As Integer
        ' Converted once and stored in every row, because the value formula divides by the row's
        ' own KuProXNW column.
        Dim KuProXNW As Integer = CInt(oWertpapier.oWP.KursProXNW)

        ' Alte DT Leeren
        For Each CH_Series As Series In ChartControl1.Series
            ' Detaches every series from its old value columns before DTDE is emptied and rebuilt.
            CH_Series.ValueDataMembers.Clear()
        Next

        ' *************************************

        ' Temp DT beschreiben und später sortieren
        ChartControl1.SuspendLayout()

        DTDE.Rows.Clear()

        ' Both early exits call ResumeLayout to balance the SuspendLayout above, leaving DTDE
        ' empty.
        If oWertpapier.Get_DT_KV Is Nothing Then
            ChartControl1.ResumeLayout()
            Exit Sub
        End If
        Dim DV_KV As DataView
        ' Sorting by date makes the running holding count XNW accumulate in chronological order.
        DV_KV = New DataView(oWertpapier.Get_DT_KV, "", "dat_Datum", DataViewRowState.CurrentRows)

        Dim Datum As Date = Date.MinValue

        If DV_KV.Count = 0 Then
            ChartControl1.ResumeLayout()
            Exit Sub
        End If

        Dim Kurs As Double
        Dim XNW As Double

        ' Each transaction yields two rows, a holdings/cash row and a price-only row, both with
        ' Art 3.
        For Z = 0 To DV_KV.Count - 1

            ' Kauf bzw. Verkauf erstellen 
            Dim NDR As DataRow = DTDE.NewRow
            ' Shifted one minute so this row sorts after the price row at the exact time: a trade
            ' at 10:00 gives a price row at 10:00 and this row at 10:01.
            NDR("dat_Datum") = CType(DV_KV(Z).Item("Dat_Datum"), Date).AddMinutes(1)
            NDR.Item("Kurs") = DV_KV(Z).Item("dbl_Kurs")
            NDR.Item("KuProXNW") = KuProXNW
            ' Code 1 adds shares and code 3 subtracts them; any other code leaves XNW unchanged.
            ' For example, buy 10 then sell 4 gives Stueck 10, then 6.
            If DV_KV(Z).Item("byt_Kauf") = 1 Then
                XNW = XNW + DV_KV(Z).Item("dbl_Stueck")
            End If
            If DV_KV(Z).Item("byt_Kauf") = 3 Then
                XNW = XNW - DV_KV(Z).Item("dbl_Stueck")
            End If
            NDR.Item("Stueck") = XNW
            If DV_KV(Z).Item("byt_Kauf") = 1 Then
                ' A buy enters as a negative cash amount and a sale as a positive one; other codes
                ' leave Cash as DBNull.
                NDR.Item("Cash") = DV_KV(Z).Item("wae_Gesamt") * (-1)
            End If
            If DV_KV(Z).Item("Byt_Kauf") = 3 Then
                NDR.Item("Cash") = DV_KV(Z).Item("wae_Gesamt")
            End If
            NDR.Item("Art") = 3
            DTDE.Rows.Add(NDR)

            ' Kurs zum Zeitpunkt der Transaktion 
            NDR = DTDE.NewRow
            ' Stueck stays DBNull here, so the fill-forward pass copies in the holding from the
            ' preceding row.
            NDR("dat_Datum") = CType(DV_KV(Z).Item("Dat_Datum"), Date)
            NDR.Item("Kurs") = DV_KV(Z).Item("dbl_Kurs")
            NDR.Item("KuProXNW") = KuProXNW
            NDR.Item("Art") = 3
            DTDE.Rows.Add(NDR)

        Next

        ' Für Anfang des Charts 1 Tag Puffer anhängen
        Datum = CType(DV_KV(0)("dat_Datum"), DateTime)
        ' Price and currency rows strictly after this date are taken, giving one day of price line
        ' before the first transaction.
        Datum = Datum.AddDays(-1)

        ' Kurslinie aufbauen
        Dim DT As DataTable
        DT = CType(DGV_Kurse.DataSource, DataTable)
        Dim DR As DataRow
        For Each DR In DT.Rows
            ' Closing prices become Art 2 rows carrying only Kurs; holdings are filled in later.
            If DR("dat_Datum") > Datum Then
                Dim NDR As DataRow = DTDE.NewRow
                NDR.Item("dat_Datum") = DR("dat_Datum")
                NDR.Item("Kurs") = DR("dbl_Schluss")
                NDR.Item("KuProXNW") = KuProXNW
                NDR.Item("Art") = 2
                DTDE.Rows.Add(NDR)
            End If
        Next

        ' Währungskurs 
        If oWertpapier.oWP.wahrung > 0 Then
            Dim DT2 As DataTable
            DT2 = CType(DGV_WKurse.DataSource, DataTable)
            Dim DR2 As DataRow
            For Each DR2 In DT2.Rows
                If DR2("dat_Datum") > Datum Then
                    Dim NDR As DataRow = DTDE.NewRow
                    NDR.Item("dat_Datum") = DR2("dat_Datum")
                    NDR.Item("WKurs") = DR2("dbl_Kurs")
                    NDR.Item("KuProXNW") = KuProXNW
                    NDR.Item("Art") = 2
                    DTDE.Rows.Add(NDR)
                End If
            Next
        End If

        ' Erträge 
        For Each DR3 As DataRow In oWertpapier.Get_DT_Ertraege.rows
            Dim NDR As DataRow = DTDE.NewRow
            NDR.Item("dat_Datum") = DR3("dat_Datum")
            NDR.Item("Cash") = DR3("wae_Netto")
            NDR.Item("KuProXNW") = KuProXNW
            NDR.Item("Art") = 2
            DTDE.Rows.Add(NDR)
        Next

        ' *************************************
        ' Calculated Fields in TempDT anfügen 
        dvDTDE = New DataView(DTDE)
        ' At equal timestamps, Art 2 rows (price, currency, income) sort before Art 3 transaction
        ' rows.
        dvDTDE.Sort = "dat_Datum, Art"

        ' DV soriert erzeugen und dann die Calculated Fields anfügen 
        Dim Stueck As Decimal = 0
        Dim Kurs2 As Double = 0
        Dim CASH As Double

        ' Rows before the first currency quote are divided by 1, so values are unconverted there.
        Dim Waehrungskurs As Decimal = 1

        Dim i As Long
        ' Vorherige Werte einsetzen wenn neuer Wert
        For i = 0 To dvDTDE.Count - 1

            ' Stück 
            If dvDTDE(i).Item("Stueck") Is DBNull.Value Then
                dvDTDE(i).Item("Stueck") = Stueck
            Else
                Stueck = dvDTDE(i).Item("Stueck")
            End If

            ' Kurs 
            If dvDTDE(i).Item("Kurs") Is DBNull.Value Then
                dvDTDE(i).Item("Kurs") = Kurs2  ' Kurs2 wurde im vorherigen Schleifenabschnitt gefüllt
            Else
                Kurs2 = dvDTDE(i).Item("Kurs")
            End If

            ' Währungskurs 
            If dvDTDE(i).Item("WKurs") Is DBNull.Value Then
                dvDTDE(i).Item("WKurs") = Waehrungskurs
            Else
                Waehrungskurs = dvDTDE(i).Item("WKurs")
            End If

        Next

        ' Gesamtwert 
        For i = 0 To dvDTDE.Count - 1
            ' Value = shares × price ÷ KuProXNW ÷ exchange rate, rounded to 2 places: 10 × 50 ÷ 1
            ' ÷ 1.1 = 454.55.
            dvDTDE(i).Item("Gesamt") = Math.Round(((dvDTDE(i).Item("Stueck") * dvDTDE(i).Item("Kurs")) / dvDTDE(i).Item("KuProXNW")) / dvDTDE(i).Item("WKurs"), 2)
        Next

        ' Cash Saldo 
        CASH = 0
        ' Running sum of Cash in sorted order; GesamtmC adds it to the position value. A buy of 10
        ' for a total of 500 gives CashSaldo −500, Gesamt 500, GesamtmC 0.
        For i = 0 To dvDTDE.Count - 1
            If Not dvDTDE(i).Item("Cash") Is DBNull.Value Then
                CASH = CASH + dvDTDE(i).Item("Cash")
            End If
            dvDTDE(i).Item("CashSaldo") = CASH
            dvDTDE(i).Item("GesamtmC") = Math.Round(dvDTDE(i).Item("Gesamt") + dvDTDE(i).Item("CashSaldo"), 2)
        Next

        ' LöschMarker 
        dvDTDE.Sort = "dat_Datum, Art"
        Datum = Date.MinValue
        For i = 0 To dvDTDE.Count - 1

            If dvDTDE(i).Item("dat_Datum") = Datum Then
                dvDTDE(i).Item("Loe") = 1  ' Wert zum Löschen markieren
            Else
                Datum = dvDTDE(i).Item("dat_Datum")
                dvDTDE(i).Item("Loe") = 0
            End If

            Datum = dvDTDE(i).Item("dat_Datum")

        Next

        ' Markierte Werte löschen 
        For i = dvDTDE.Count - 1 To 0 Step -1
            If dvDTDE(i).Item("Loe") = 1 Then
                dvDTDE(i).Delete()
            End If
        Next

        ' Fertig, Daten sind nun in TempDT als DV in DV verfügbar
        ChartControl1.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Builds a step series of holdings in DTDE. It starts with a zero row one day before the first
    ''' transaction and adds one Art 1 row per distinct transaction date. Each of these rows holds
    ''' the cumulative count after that date and the last price on it. A final Art 9 row at the
    ''' current time extends the line.
    ''' </summary>
    Private Sub StueckChart_DatenAufbereiten()
        ' Bereitet die Datenliste für das Stückcart auf 

        DTDE.Rows.Clear()
        Dim dvKV As New DataView(oWertpapier.Get_DT_KV, "", "dat_Datum", DataViewRowState.CurrentRows)
        Dim DVDE As DataView
        Dim DR As DataRow
        Dim Datum As Date = Date.MinValue
        Dim Stueck As Double = 0
        Dim Kurs As Double = 0
        Dim Kurs2 As Double = 0
        Dim Stueck2 As Double
        Dim CASH As Double

        Dim C As Integer

        ' Without transactions DTDE is left empty.
        If dvKV.Count = 0 Then
            DTDE.Rows.Clear()
            Exit Sub
        End If

        ' Auf Ausgangswert 0 beim ersten Kauf setzen 
        DR = DTDE.NewRow
        ' Baseline of 0 shares the day before the first transaction, so the line starts from zero.
        DR("dat_Datum") = CType(dvKV(0).Item("dat_Datum"), DateTime).AddDays(-1)
        DR.Item("Stueck") = 0
        DR.Item("Art") = 0
        DTDE.Rows.Add(DR)

        ' Daten aufbauen 
        For C = 0 To dvKV.Count - 1
            ' A row for the previous date is written only when the date changes. Buy 5 and buy 3
            ' on day 1, then sell 2 on day 5, gives rows day 0 = 0, day 1 = 8, day 5 = 6 and now =
            ' 6.
            If dvKV(C).Item("Dat_Datum") <> Datum And Datum <> Date.MinValue Then
                DR = DTDE.NewRow
                DR("dat_Datum") = Datum
                DR.Item("Kurs") = Kurs
                DR.Item("Stueck") = Stueck
                DR.Item("Art") = 1
                DTDE.Rows.Add(DR)
                Datum = dvKV(C).Item("Dat_Datum")
            End If
            Kurs = dvKV(C).Item("dbl_Kurs")
            Datum = dvKV(C).Item("dat_Datum")
            If dvKV(C).Item("byt_Kauf") = 1 Then
                Stueck = Stueck + dvKV(C).Item("dbl_Stueck")
            End If
            If dvKV(C).Item("byt_Kauf") = 3 Then
                Stueck = Stueck - dvKV(C).Item("dbl_Stueck")
            End If
        Next

        ' letzte Zeile
        DR = DTDE.NewRow
        ' The loop only writes a date when the next date differs, so the last date is written
        ' here.
        DR("dat_Datum") = Datum
        DR.Item("Kurs") = Kurs
        DR.Item("Stueck") = Stueck
        DR.Item("Art") = 1
        DTDE.Rows.Add(DR)

        ' Aktueller Zeitpunkt 
        DR = DTDE.NewRow
        ' Art 9 row at the current time without Stueck; the pass below gives it the last holding.
        DR("dat_Datum") = Now
        DR.Item("Art") = 9
        DTDE.Rows.Add(DR)

        ' Alles im DV anzeigen 
        DVDE = New DataView(DTDE)
        ' Only Stueck is filled forward here; Kurs of the Art 9 row stays DBNull.
        DVDE.Sort = "dat_Datum"

        Stueck2 = 0
        Kurs = 0
        CASH = 0
        Dim Waehrungskurs2 As Double = 1

        ' Vorherige Werte einsetzen wenn neuer Wert
        For i As Long = 0 To DVDE.Count - 1

            'Stück 
            If DVDE(i).Item("Stueck") Is DBNull.Value Then
                DVDE(i).Item("Stueck") = Stueck2
            Else
                Stueck2 = DVDE(i).Item("Stueck")
            End If

        Next

    End Sub

#End Region

#Region " CHart Chart "

    ''' <summary>
    ''' Shows price history from a copy of DGV_Kurse's table. The copy lets the volume scaling
    ''' change only the chart data, not the grid. Series 1 to 4 are line, stock, candle and range
    ''' views; the radio buttons pick which are visible.
    ''' </summary>
    Private Sub KursChart_DiagrammAnDTanbinden()
        ' Macht die Einstellungen für das Kursdiagram

        With ChartControl1
            .Titles(0).Text = "Kursentwicklung"
            .PaletteName = "Blau"
            .Legend.Visible = False
            CType(.Diagram, XYDiagram).AxisY.Title.Visible = True
            CType(.Diagram, XYDiagram).AxisY.Title.Text = ""

            ' DT und Series leer machen
            Dim CH_Series As Series
            For Each CH_Series In .Series
                CH_Series.ValueDataMembers.Clear()
            Next

            ' Alles leer machen
            If Not DTKurse Is Nothing Then
                ' Empties the previous copy before it is replaced by a new one.
                DTKurse.Clear()
            End If

            ' Datasource als Kopie der Kursliste anlegen
            DTKurse = CType(DGV_Kurse.DataSource, DataTable).Copy


            ' *** Die Formatierungen der DTKurse gilt nur für das Chart (d.ahero Kopie von DGV) 

            ' Anzahl in Tausend anzeigen
            Dim DR As DataRow
            For Each DR In DTKurse.Rows
                ' Volume is shown in thousands, rounded: 12345 becomes 12. Non-numeric values such
                ' as DBNull are left as they are.
                If IsNumeric(DR("lon_Anzahl")) Then
                    DR("lon_Anzahl") = Math.Round(DR("lon_Anzahl") / 1000, 0)
                End If
            Next

            ' Datasource an das Chart binden
            .DataSource = DTKurse

            ' Erst alle Lines ausblenden
            For Each CH_Series In .Series
                CH_Series.Visible = False
            Next

            ' ***********************************
            ' Line 1
            Dim LN_Line As DevExpress.XtraCharts.Series = .Series("Series 1")
            LN_Line.Visible = False
            LN_Line.ArgumentScaleType = ScaleType.DateTime
            LN_Line.ArgumentDataMember = "dat_Datum"
            ' The line view plots only the closing price.
            LN_Line.ValueDataMembers.AddRange(New String() {"dbl_Schluss"})
            LN_Line.ValueScaleType = ScaleType.Numerical
            ' Linienpunkte
            CType(ChartControl1.Series("Series 1").View, LineSeriesView).LineMarkerOptions.Visible = True
            ' Markers are switched on but reduced to size 1.
            CType(CType(ChartControl1.Series("Series 1").View, LineSeriesView).LineMarkerOptions, SimpleMarker).Size = 1
            LN_Line = Nothing
            ' ***********************************
            ' Stock (Balken)
            Dim SE_Stock As DevExpress.XtraCharts.Series = .Series("Series 2")
            SE_Stock.Visible = False
            SE_Stock.ArgumentScaleType = ScaleType.DateTime
            SE_Stock.ArgumentDataMember = "dat_Datum"
            SE_Stock.ValueScaleType = ScaleType.Numerical

            ' The order low, high, open, close is the order the stock and candle views read their
            ' values in.
            SE_Stock.ValueDataMembers.AddRange(New String() {"dbl_Tief", "dbl_Hoch", "dbl_Erster", "dbl_Schluss"})

            SE_Stock = Nothing
            ' ***********************************
            ' Candle (Kerzen)
            Dim SE_Candle As DevExpress.XtraCharts.Series = .Series("Series 3")
            SE_Candle.Visible = False
            SE_Candle.ArgumentScaleType = ScaleType.DateTime
            SE_Candle.ArgumentDataMember = "dat_Datum"
            SE_Candle.ValueScaleType = ScaleType.Numerical
            ' Same four columns in the same order as the stock series.
            SE_Candle.ValueDataMembers.AddRange(New String() {"dbl_Tief", "dbl_Hoch", "dbl_Erster", "dbl_Schluss"})
            SE_Candle = Nothing
            ' ***********************************
            ' RANGE (außen)
            Dim SE_Range As DevExpress.XtraCharts.Series = .Series("Series 4")
            SE_Range.Visible = False
            SE_Range.ArgumentScaleType = ScaleType.DateTime
            SE_Range.ArgumentDataMember = "dat_Datum"
            SE_Range.ValueScaleType = ScaleType.Numerical
            ' The range view takes the high first and the low second.
            SE_Range.ValueDataMembers.AddRange(New String() {"dbl_Hoch", "dbl_Tief"})
            SE_Range = Nothing
            ' ***********************************
            ' Balken für Umsatz

            Dim CH_Umsatz As DevExpress.XtraCharts.Series = .Series("Umsatz")
            ' Volume bars follow their own checkbox, independent of the chosen price view.
            CH_Umsatz.Visible = chk_UmsatzAnzeige.Checked
            CH_Umsatz.ArgumentScaleType = ScaleType.DateTime
            CH_Umsatz.ArgumentDataMember = "dat_Datum"
            CH_Umsatz.ValueScaleType = ScaleType.Numerical
            CH_Umsatz.ValueDataMembers.AddRange(New String() {"lon_Anzahl"})
            CH_Umsatz = Nothing
            ' ***********************************

            ' Sichtbarkeit nach Einstellungen
            If rad_ALinie.Checked Then
                ' All series were hidden above, so only the views whose radio button is checked
                ' are shown.
                .Series("Series 1").Visible = True
            End If
            If rad_AStock.Checked Then
                .Series("Series 2").Visible = True
            End If
            If rad_ACandle.Checked Then
                .Series("Series 3").Visible = True
            End If
            If rad_ARangeBar.Checked Then
                .Series("Series 4").Visible = True
            End If

            ' Auswahl für Kauf Verkaufanzeige übernehmen
            chk_KaufVerkaufAnzeige.Checked = KaufVerkaufAnzeigeKurs
        End With

    End Sub

    ''' <summary>
    ''' Shows the exchange-rate history by binding directly to DGV_WKurse's table, with no copy.
    ''' Only Series 1 is shown, plotting dbl_Kurs; the title and Y axis carry the currency code.
    ''' Constant lines on the Y axis are removed, and the buy/sell checkbox is restored from the
    ''' currency-chart setting.
    ''' </summary>
    Private Sub WaehrungsChart_DiagrammAnDTanbinden()
        ' Macht die Einstellungen für das Währungsdiagramm

        With ChartControl1
            .Titles(0).Text = "Kursentwicklung (" + oWertpapier.oWP.waehrungskuerzel + ")   1 Euro ="
            .PaletteName = "Blau"
            .Legend.Visible = False
            CType(.Diagram, XYDiagram).AxisY.Title.Visible = True
            CType(.Diagram, XYDiagram).AxisY.Title.Text = oWertpapier.oWP.waehrungskuerzel

            ' DT und Series leer machen
            Dim CH_Series As Series
            For Each CH_Series In .Series
                CH_Series.ValueDataMembers.Clear()
            Next
            ' Datasource zuweisen
            .DataSource = DGV_WKurse.DataSource
            ' Erst alle Lines ausblenden
            For Each CH_Series In .Series
                CH_Series.Visible = False
            Next
            ' Line als Hauptlinie zuweisen (immer die erste)
            Dim LN_Line As DevExpress.XtraCharts.Series = .Series("Series 1")
            ' Line 1
            LN_Line.Visible = True
            ' Same date-argument setup as the price line, but reading the column dbl_Kurs.
            LN_Line.ArgumentScaleType = ScaleType.DateTime
            LN_Line.ArgumentDataMember = "dat_Datum"
            LN_Line.ValueDataMembers.AddRange(New String() {"dbl_Kurs"})
            LN_Line.ValueScaleType = ScaleType.Numerical
            LN_Line = Nothing
            ' Auswahl für Kauf Verkaufanzeige übernehmen
            chk_KaufVerkaufAnzeige.Checked = KaufVerkaufAnzeigeWaehrung
            ' Alle Linien entfernen
            CType(.Diagram, XYDiagram).AxisY.ConstantLines.Clear()
        End With

    End Sub

#End Region

End Class
