' Fills the repayment chart of the loan form and handles the OK, delete, close-account and save
' buttons. Save and close share one sequence: they refuse to continue while the repayment plan
' reports a fatal error, then (unless deleting) call oForm.STEtoTag and Validierung, and finally
' DatenSpeichernInDB, which persists according to AenderArt. Ende additionally hands AenderArt
' back in Result, releases the loan object oDR and hides the form, so oDR must not be used after
' Ende. Delete and close-account only set AenderArt or the closed checkbox and then go through
' Ende.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports System.Drawing.Printing

Partial Public Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the chart from DV_TilgPlan: clears both series, builds a step-shaped table, binds
    ''' series 0 to bezZins and series 1 to Tilgung, marks today with a constant line and replaces
    ''' the X axis labels with yearly or monthly ones.
    ''' </summary>
    Private Sub Chart_Annuitaet_Aufruf()

        Dim vbz As Double
        Dim tgz As Double

        Dim ChartControl_Immo As DevExpress.XtraCharts.ChartControl


        'Diagramm (Chart) 
        ChartControl_Immo = ChartControl_Annuitaet
        With ChartControl_Immo
            ' Any exception while clearing, for example from a missing series, is swallowed so the
            ' chart is rebuilt anyway.
            Try  'erst einmal alles löschen
                .Series(0).Points.Clear()
                .Series(1).Points.Clear()
            Catch ex As Exception
            End Try

            ' Titles are only overwritten for fixed loans; other loan types keep the titles set on
            ' the chart control.
            If Darlehensart = DarlArt.Festdarlehen Then
                .Titles(0).Text = "Zinsen"
                .Titles(1).Text = "Höhe der Zinszahlung während der Darlehenslaufzeit"
            End If

            ' Tilgungsplan in Diagramm darstellen
            ' ... alle Zinszahlungen/Tilgungen je Monat summieren 
            ' ... weil die Sondertilgungen über mehrere Zeilen gehen

            Dim dt1 As DataTable = DV_TilgPlan.Table.Copy 'erst dataview der Grafik auf die DataTable übertragen,
            ' dann eine Kopie anlegen, mit der wir arbeiten, 
            ' damit das Original gleich bleibt (Datenfelder "Zinsen" bekommen andere Namen)
            Dim dv As New DataView(dt1, "", "Datum, Art", DataViewRowState.CurrentRows)

            ' GetChildRows macht Probleme, daher neue dataView, monnatsweise mit den Daten des TilgungsPlans
            'Hole Werte aus der DB, für jede Zeile einer Tabelle 
            'erst einmal die Tilgungsplan-Zeilen (Art 1 bis 6, 11 und 12) löschen (Raten, Zinsen, Sondertilgungen)
            For i As Integer = dt1.Rows.Count - 1 To 0 Step -1
                ' Runs backwards so deleting does not shift the indexes still to be visited.
                ' Because dv views dt1 with CurrentRows, every row deleted here (Art 1 to 6, 11,
                ' 12) also disappears from dv.
                If (dt1.Rows(i)("Art") > 0 And dt1.Rows(i)("Art") < 7) _
 Or dt1.Rows(i)("Art") = 12 Or dt1.Rows(i)("Art") = 11 Then dt1.Rows(i).Delete()
            Next

            ' dv.Table is dt1, so dt2 is a copy of dt1 after the deletions; deleted rows stay
            ' hidden later because dv2 also shows only CurrentRows.
            Dim dt2 As DataTable = dv.Table.Copy ' mit der wir arbeiten, 
            ' damit das Original gleich bleibt (Datenfelder "Zinsen" bekommen andere Namen)
            vbz = 0 'vortragszins (Übertrag aus letztem Monat)
            tgz = 0 'vortragstilgung (Übertrag aus letztem Monat)
            ' For each remaining row, an extra row one minute earlier is added holding the
            ' previous row's values, which turns the lines into steps. Example: rows 31.01 with
            ' 100 and 28.02 with 90 give added rows 30.01 23:59 with 0 and 27.02 23:59 with 100,
            ' so the line stays at 100 until just before 28.02 and then drops to 90.
            For i As Integer = 0 To dv.Count - 1
                Dim dr As DataRow = dt2.NewRow()

                'einen Zwischenmonat einfügen
                dr("Datum") = CDate(dv(i)("Datum")).AddMinutes(-1) 'Zwischenwert im Tab einfügen. 1 Minute VOR Monatsletztem für die Grafik (sonst doppelte Monatswerte)
                dr("bezZins") = vbz
                dr("Tilgung") = tgz
                dt2.Rows.Add(dr)
                ' The current row's values become the carry for the intermediate row added before
                ' the next row.
                vbz = AusDB(dv(i)("bezZins"), 4)
                tgz = AusDB(dv(i)("Tilgung"), 4)
            Next

            ' Sorting by Datum places each intermediate row directly before the row it precedes by
            ' one minute.
            Dim dv2 As New DataView(dt2, "", "Datum, Art", DataViewRowState.CurrentRows)
            ' Only the helper view over dt1 is released; the chart keeps its binding to dv2.
            dv.Dispose()

            ' The chart reads its points from dv2, the step table, not from the original plan
            ' view.
            .DataSource = dv2

            ' Name des Diagramms = "Datum", Werte in Spalte "Zinsen"
            With .Series(0)
                .ArgumentScaleType = ScaleType.DateTime
                .ArgumentDataMember = "Datum"
                .ValueScaleType = ScaleType.Numerical
                .ValueDataMembers.AddRange(New String() {"bezZins"})
            End With

            With .Series(1)
                .ArgumentScaleType = ScaleType.DateTime
                .ArgumentDataMember = "Datum"
                .ValueScaleType = ScaleType.Numerical
                .ValueDataMembers.AddRange(New String() {"Tilgung"})
            End With

            ' Gestrichener Line für heute einfügen
            With DirectCast(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.ConstantLines.Item(0)
                .Visible = True
                .ShowInLegend = False
                ' The constant line is placed at today's date without a time part, so it sits
                ' exactly on the day.
                .AxisValue = Today.Date
                .Title.Visible = True
                .Title.Alignment = ConstantLineTitleAlignment.Far
            End With

            ' Gitter des Charts richtig setzen, d.h. nur ein Gitter pro Jahr einfügen
            ' Slots in den Diagrammen löschen
            DirectCast(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.CustomLabels.Clear()
            ' neue Slots einfügen

            ' Zahlungsfreie Zeit unberücksichtigt machen (wird sicher am Anfang nicht benötigt)
            Dim dtAnfang As Date = DV_TilgPlan(0)("Datum")
            ' Start and end are read from the first and last row of DV_TilgPlan, so that view must
            ' not be empty and its order decides which dates count as start and end.
            Dim dtEnde As Date = DV_TilgPlan(DV_TilgPlan.Count - 1)("Datum")
            Dim dtAnfangGitter As Date = dtAnfang
            'um eins zurückverschieben, damit auch am Anfang ein kleiner freier Bereich ist
            dtAnfangGitter = DateSerial(dtAnfangGitter.Year - 1, dtAnfangGitter.Month, 1)  'Anfang gehen ein Jahr früher los


            '       Darlehensende bis 20 Monate nach Darlehensbeginn?
            Dim MonAchse As Boolean
            ' Loans ending within 20 months of their start get monthly labels. Example: start
            ' 01.01.2020 and end 31.07.2021; AddMonths(20) gives 01.09.2021, which is later than
            ' the end, so MonAchse is True.
            If dtAnfang.AddMonths(20) > dtEnde Then
                MonAchse = True
            Else
                MonAchse = False
            End If

            ' The loop body runs at least once and adds labels until the step date passes dtEnde.
            Do

                Dim NewLabel As New DevExpress.XtraCharts.CustomAxisLabel()

                NewLabel.Name = dtAnfangGitter.ToShortDateString
                NewLabel.AxisValue = dtAnfangGitter

                DirectCast(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.CustomLabels.Add(NewLabel)

                If MonAchse Then
                    dtAnfangGitter = dtAnfangGitter.AddMonths(1)
                Else
                    dtAnfangGitter = dtAnfangGitter.AddYears(1)
                End If
            Loop Until dtAnfangGitter > dtEnde

            ' One more label is added at the first step date past dtEnde, so the axis always
            ' reaches one step beyond the loan end.
            Dim NewLabel_Ende As New DevExpress.XtraCharts.CustomAxisLabel()
            NewLabel_Ende.Name = dtAnfangGitter.ToShortDateString
            NewLabel_Ende.AxisValue = dtAnfangGitter
            DirectCast(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.CustomLabels.Add(NewLabel_Ende)

            If Not MonAchse Then
                DirectCast(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Tickmarks.MinorVisible = False
            Else
                DirectCast(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Tickmarks.MinorVisible = False
            End If

        End With 'Diagramm

    End Sub

    ''' <summary>
    ''' OK saves and closes through Ende, including its error check and validation.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    ''' <summary>
    ''' The default button is No, so pressing Enter keeps the loan. No resets AenderArt to Aendern
    ''' and leaves the form open; Yes sets Loeschen, which makes Ende skip the error check and
    ''' validation and persist the deletion.
    ''' </summary>
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Dim antwort As DialogResult

        antwort = MessageBox.Show("Dieses Darlehen mit allen Daten unwiderrufbar löschen?" & vbCrLf & vbCrLf & _
                    "Mit dieser Aktion werden alle Daten gelöscht." & vbCrLf & _
                    "Sollen die Daten (z.B. Raten) für andere Auswertungen erhalten bleiben," & vbCrLf & _
                    "wählen Sie bitte 'Vertrag auflösen' anstatt 'Löschen'", _
                    "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If antwort = DialogResult.No Then
            AenderArt = eAenderArt.Aendern
        Else
            AenderArt = eAenderArt.Loeschen
            Ende()
        End If
    End Sub

    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        Dim dtVertragAufl As Date
        Dim Fehlertext As String
        ' Asks for the closing date in a modal dialog and disposes the dialog on both the cancel
        ' and the continue path.
        Dim form_VAuf As New Form_Vertragsaufloesung(1)
        Dim Darlehen_nicht_aufloesbar As Boolean

        AenderArt = eAenderArt.Aendern
        form_VAuf.ShowDialog()
        ' The date is read before the cancel check, but it is only used when the dialog was not
        ' cancelled.
        dtVertragAufl = form_VAuf.dtp_aufloesungsdatum.Value
        If form_VAuf.result = eAenderArt.Abbruch Then
            form_VAuf.Dispose()
            Return
        End If
        form_VAuf.Dispose()


        ' Darlehen aufzulösen ?
        ' ... derzeitiger Wert immer 0
        ' ... Enddatum muss <= von Aufloesungsdatum sein
        Fehlertext = ""
        Darlehen_nicht_aufloesbar = False

        ' The Tag values of these labels are compared below, so oForm.ValiDatum and ValiBetrag run
        ' on them first.
        oForm.ValiDatum(lbldvoraussDarlEnde)
        oForm.ValiDatum(lbldVertragsende)
        oForm.ValiBetrag(lblwWertAktuell)

        ' Fixed loans collect both reasons (balance above 0, contract end after the closing date)
        ' into one message. Other loan types block only on a remaining balance.
        If Darlehensart = DarlArt.Festdarlehen Then
            If lblwWertAktuell.Tag > 0 Then
                Fehlertext += "- der derzeitige Darlehensstand > 0 ist" & vbCrLf
                Darlehen_nicht_aufloesbar = True
            End If
            ' Example: stored end 31.12.2025 and closing date 30.06.2025 block closing; a closing
            ' date of 31.12.2025 or later passes.
            If lbldVertragsende.Tag > dtVertragAufl Then
                Fehlertext += "- das Auflösungsdatum vor dem gespeicherten Vertragsende liegt"
                Darlehen_nicht_aufloesbar = True
            End If
            If Darlehen_nicht_aufloesbar Then
                MessageBox.Show("Das Darlehen kann nicht aufgelöst werden, da " & vbCrLf & _
                Fehlertext & vbCrLf & "Bitte erfassen Sie die effektiven Daten. " & vbCrLf & _
                "Eine (vorzeitige) Tilgung erfassen Sie bitte unter 'Darlehensänderungen'. Passen Sie ggf. auch das Darlehensablaufdatum an." & vbCrLf & _
                "Löschen Sie ggf. Kreditsicherheiten, da diese mit der Kontoauflösung nicht automatisch freigegeben werden.", _
                "Darlehensvertrag auflösen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        Else
            If lblwWertAktuell.Tag > 0 Then
                Fehlertext += ""
                MessageBox.Show("Das Darlehen kann nicht aufgelöst werden, da " & vbCrLf & _
                 "der derzeitige Darlehensstand > 0 ist." & vbCrLf & vbCrLf & "Bitte erfassen Sie die effektiven Daten. " & vbCrLf & _
                 "Eine (vorzeitige) Tilgung erfassen Sie bitte unter 'Darlehensänderungen'." & vbCrLf & _
                 "Löschen Sie ggf. Kreditsicherheiten, da diese mit der Kontoauflösung nicht automatisch freigegeben werden.", _
                 "Darlehensvertrag auflösen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        End If

        ' The closed flag is set on the form and Ende saves it with AenderArt Aendern through
        ' DatenFromFormToObj.
        chk_KontoAufgeloest.Checked = True
        Ende()
    End Sub


    ''' <summary>
    ''' Saves like Ende but keeps the form open and shows a short confirmation.
    ''' </summary>
    Private Sub but_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Speichern.Click
        Dim DarlAmRanderfassen As Boolean

        'Korrekturmöglichkeit auf Hauptdarlehensfenster
        If AenderArt <> eAenderArt.Loeschen Then
            ' A fatal error from the repayment plan blocks saving; deletion skips this check.
            DarlAmRanderfassen = (oDR.oTP.TP_Fehler = IT_FEHLER.FATALER_FEHLER)
            If DarlAmRanderfassen Then
                MessageBox.Show("Das Darlehen wurde noch nicht fehlerfrei berechnet." & vbCrLf & _
                                "Bitte korrigieren Sie die Daten (Darlehensberechnung bzw. die Auszahlungen / Darlehensänderungen).", _
                                "Darlehen speichern", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
        End If

        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Not Validierung() Then Return
        End If
        DatenSpeichernInDB()
        ' After a save the form works as a change, so later saves and the final close update the
        ' same loan.
        Me.Text = " Vermögensbilanz | Darlehen ändern"
        AenderArt = eAenderArt.Aendern

        ' The previous tooltip is disposed before a new one is created, so repeated saves do not
        ' stack tooltips. It appears above the button for 1500 ms.
        If SpeichernToolTip IsNot Nothing Then SpeichernToolTip.Dispose()
        SpeichernToolTip = New ToolTip
        SpeichernToolTip.ToolTipTitle = "Darlehen wurde gespeichert"
        SpeichernToolTip.ToolTipIcon = ToolTipIcon.Info
        SpeichernToolTip.Show(" ", but_Speichern, -20, -60, 1500)
    End Sub

    ''' <summary>
    ''' Holds the confirmation tooltip between saves so it can be disposed on the next save.
    ''' </summary>
    Private SpeichernToolTip As ToolTip

    ''' <summary>
    ''' Same checks as saving, then returns AenderArt in Result, drops the references held by oDR
    ''' and hides the form instead of closing it.
    ''' </summary>
    Private Sub Ende()
        Dim DarlAmRanderfassen As Boolean

        'Korrekturmöglichkeit auf Hauptdarlehensfenster
        If AenderArt <> eAenderArt.Loeschen Then
            DarlAmRanderfassen = (oDR.oTP.TP_Fehler = IT_FEHLER.FATALER_FEHLER)
            If DarlAmRanderfassen Then

                MessageBox.Show("Das Darlehen wurde noch nicht fehlerfrei berechnet." & vbCrLf & _
                                "Bitte korrigieren Sie die Daten (Darlehensberechnung bzw. die Auszahlungen / Darlehensänderungen).", _
                                "Darlehen speichern", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
        End If

        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Not Validierung() Then Return
        End If

        DatenSpeichernInDB()
        ' Result is set only after a successful save; every early Return leaves it unchanged and
        ' the form visible.
        Result = AenderArt
        oDR.oVertrag = Nothing
        oDR.oVP = Nothing
        oDR.oDetail = Nothing
        oDR.oEinAus = Nothing
        oDR = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' On deletion the form contents are not copied into the object; only the delete is passed to
    ''' Projektdaten_Speichern.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        If AenderArt <> eAenderArt.Loeschen Then
            DatenFromFormToObj()
        End If
        oDR.Projektdaten_Speichern(AenderArt)
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function returns the default False
    ''' after the check itself has reported the error, and the first failing check ends validation.
    ''' Some checks also write defaults into Tags.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim oVali As New Validierung1

        '------------------------
        ' Seite 1
        ' Fehlerprüfung: Ermitteln, welcher Registerblock anzuspringen ist.
        '-------------------------

        ' Fehlerprüfung // Seite 1

        oVali.TabCon = TabControl1
        oVali.TabPageNr = 0

        ' Each Pruefe_ call signals an error by returning a non-empty string.
        If oVali.Pruefe_Text(txt_Bezeichnung, False, 0, 42) <> "" Then Exit Function
        If oVali.Pruefe_Text(txt_Vertragsnummer, True, 0, 50) <> "" Then Exit Function
        ' The bank is checked directly: on error the first tab is selected and the label is
        ' reported through Class_Fehler.
        If lbl_Vertragspartner.Text = "" Then TabControl1.SelectedIndex = 0 : Class_Fehler.Validierungsfehler(lbl_Vertragspartner, 1, "Bank, Sparkasse", "Bitte Bank/Sparkasse wählen. Klicken Sie auf den Button [wahl|neu]") : Exit Function
        If oVali.Pruefe_Datum(txtdVertragsbeginn, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function

        If oVali.Pruefe_comi(comiZahlungsart, False) <> "" Then Exit Function
        ' Payment type Tag 2 or 3 requires an account, and Tag 1 must not have one.
        If comiZahlungsart.Tag = 2 Or comiZahlungsart.Tag = 3 Then
            If comiKontoNR.Text = "" Then TabControl1.SelectedIndex = 0 : Class_Fehler.Validierungsfehler(comiKontoNR, 1, "KontoNr", "Bei dieser Zahlungsart bitte ein Konto wählen.") : Exit Function
        End If
        If comiZahlungsart.Tag = 1 Then
            If comiKontoNR.Text <> "" Then TabControl1.SelectedIndex = 0 : Class_Fehler.Validierungsfehler(comiKontoNR, 1, "KontoNr", "Bei Barzahlung KEINE KontoNr wählen.") : Exit Function
        End If

        ' Saving is blocked until the loan data have been calculated.
        If Not StartDarlDaten_berechnet Then TabControl1.SelectedIndex = 0 : Class_Fehler.Validierungsfehler(But_Darlehen_berechnen, 1, "Darlehen berechnen", "Sie müssen die Darlehensdaten erfassen/berechnen!") : Exit Function

        If oVali.Pruefe_comi(comiDarlTyp, True) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(lblwStartwert, True, 2, 0, 0) <> "" Then Exit Function
        ' The upper limit passed for the discount is the start amount's Tag, so the discount
        ' cannot exceed the loan amount.
        If oVali.Pruefe_Betrag(lblwDisagio, False, 1, 0, lblwStartwert.Tag) <> "" Then Exit Function
        ' An empty discount, marked by Double.MinValue, is stored as 0.
        If lblwDisagio.Tag = Double.MinValue Then lblwDisagio.Text = "0" : lblwDisagio.Tag = 0 '#2.1.5 31.05.2007
        If oVali.Pruefe_Betrag(lblwGebuehr1A, False, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(lblwGebuehr1B, False, 1, 0, 0) <> "" Then Exit Function
        If Darlehensart = DarlArt.Annuitaetendarlehen Then
            If oVali.Pruefe_Betrag(lblwStartAnnuitaet, True, 2, 0, 0) <> "" Then Exit Function
        End If
        ' Fields that do not apply to the loan type get the empty marker in their Tag: the annuity
        ' for fixed loans and the contract end for annuity loans.
        If Darlehensart = DarlArt.Festdarlehen Then
            lblwStartAnnuitaet.Tag = Double.MinValue
        End If

        If Darlehensart = DarlArt.Festdarlehen Then
            If oVali.Pruefe_Datum(lbldVertragsende, True, #12/30/1899#, #1/1/2999#) <> "" Then Exit Function
        End If
        If Darlehensart = DarlArt.Annuitaetendarlehen Then
            lbldVertragsende.Tag = Date.MinValue
        End If
        If oVali.Pruefe_Datum(lbldfaellig1, False, #12/30/1899#, #1/1/2999#) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiStartIntervall, True) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(lblpStartzinssatz, True, 1, 0, 100) <> "" Then Exit Function
        If oVali.Pruefe_Datum(lbldStartZinsFestBis, False, #12/30/1899#, #12/30/2999#) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiZinsberechnungsart, True) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(lblpStartEffektivzins, False, 1, 0, 0) <> "" Then Exit Function

        ' Fehlerprüfung // Seite 2
        oVali.TabPageNr = 0
        If oVali.Pruefe_Betrag(lblwWertAktuell, True, 0, 0, 0) <> "" Then Exit Function
        ' The value date is always set to today before it is checked, so that check cannot fail on
        ' an empty field.
        lbldWertDatum.Tag = Today.Date : lbldWertDatum.Text = Today.Date.ToShortDateString
        If oVali.Pruefe_Datum(lbldWertDatum, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(lblpZinssatz, False, 1, 0, 100) <> "" Then Exit Function
        If oVali.Pruefe_Datum(lbldZinsFestBis, False, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        ' An empty amount is treated as 0 before the required check.
        If lblwBetrag.Tag = Double.MinValue Then lblwBetrag.Tag = 0 ' #2.1.1
        If oVali.Pruefe_Betrag(lblwBetrag, True, 1, 0, 0) <> "" Then Exit Function
        ' Without a positive amount, the interval is copied from the start interval, so the
        ' required text check below still has a value.
        If lblwBetrag.Tag <= 0 Then
            lbl_IntervallAllMon.Text = lbl_StartIntervall.Text
            lbl_IntervallAllMon.Tag = lbl_StartIntervall.Text
        End If
        If oVali.Pruefe_Text(lbl_IntervallAllMon, True, 0, 20) <> "" Then Exit Function
        If oVali.Pruefe_Datum(lbldvoraussDarlEnde, False, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        oVali = Nothing

        Return True
    End Function

End Class
