' Handles validating, saving and closing the property dialog. The save and OK paths run
' Validierung, then Bild_Speichern, then DatenFromFormToObj, then oImmo.Projektdaten_Speichern, in
' that order; on a deletion Ende skips the validation. Validierung stops at the first failing
' check and switches to the tab that holds the faulty control. DatenFromFormToObj copies the
' controls' Tag values into the sub-objects of oImmo, including the contract, payment and two date
' records for an Erbbaurecht, and sets mbDatenUebernahmeFehler, which both callers test before
' saving. altesBild and neuesBild are state shared across saves so that Bild_Speichern keeps the
' picture file in step with the stored name.
Imports System
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports System.IO

Partial Public Class Form_Immobilie
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

    ' Set by DatenFromFormToObj when copying the form values into the objects failed.
    Private mbDatenUebernahmeFehler As Boolean

    ''' <summary>
    ''' Fills lblwMonBetrag from txtwBetrag and the interval chosen in comiIntervallAllMon. Interval
    ''' number 13 is divided by 7 and multiplied by 30, e.g. 70 gives 300 formatted with "n". Number
    ''' 0 leaves the label empty. Every other number divides the amount, e.g. 1200 with number 12
    ''' gives 100. Text that CDec cannot read, or a failing lookup, lands in the Catch and also
    ''' empties the label.
    ''' </summary>
    Private Sub BetragMonatlichRechnen()
        ' wBetrag monatlich rechnen:
        Dim decWert As Decimal
        Dim bytIntervallNr As Byte

        Try
            decWert = CDec(txtwBetrag.Text)
            bytIntervallNr = M_EinAus.GetIntervallNr(comiIntervallAllMon.Text)

            Select Case bytIntervallNr
                Case 13
                    lblwMonBetrag.Text = Format(Math.Round(((decWert / 7) * 30), 2), "n")
                Case 0
                    lblwMonBetrag.Text = ""
                Case Else
                    lblwMonBetrag.Text = Format(Math.Round(decWert / bytIntervallNr, 2), "n")
            End Select

        Catch ex As Exception
            lblwMonBetrag.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the monthly label whenever the amount field is left. Cancel is never set, so
    ''' leaving the field is never blocked here.
    ''' </summary>
    Private Sub txt_Betrag_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwBetrag.Validating
        BetragMonatlichRechnen()
    End Sub

    ''' <summary>
    ''' While bListenLaden is True the lists are being filled, so selection changes are ignored.
    ''' Only purpose value 3 shows the purpose text and its details button, and the combo narrows
    ''' from 250 to 200 to make room for them.
    ''' </summary>
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged

        If bListenLaden = True Then Exit Sub
        Select Case comiVerwendung.SelectedValue
            Case 3
                lbl_VerwendungText.Visible = True
                but_VwzDetails.Visible = True
                comiVerwendung.Width = 200
            Case Else
                lbl_VerwendungText.Visible = False
                but_VwzDetails.Visible = False
                comiVerwendung.Width = 250
        End Select
        ' Ende comiVerwendung_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Hands the current name, current value, oImmo.oVP.Firma1, a zero rate, the existing purpose
    ''' data and the memo text to Form_VerwZweckDetails, then writes its results back into
    ''' oImmo.oVermVerb and the memo box.
    ''' </summary>
    Private Sub but_VwzDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        ' Verwendung
        Dim oForm As New Form_VerwZweckDetails
        Dim decZins As Double

        decZins = 0

        ' decZins erstmal = 0, siehe txtbWert
        oForm.Aufruf(oImmo.oVermVerb.Bezeichnung, oImmo.oVermVerb.WertAktuell, oImmo.oVP.Firma1, decZins, oImmo.oVermVerb.VerwendungText, oImmo.oVermVerb.Verw_ZielBetrag, _
            oImmo.oVermVerb.Verw_ZielDatum, txtsMemo.Text)

        With oImmo.oVermVerb
            .VerwendungText = oForm.Verwendung
            .Verw_ZielDatum = oForm.ZielDatum
            .Verw_ZielBetrag = oForm.ZielBetrag
            .Memo = oForm.Memo
            Me.txtsMemo.Text = oForm.Memo

            ' The target amount and date are appended only when they differ from the MinValue
            ' markers that mean unset. For example, a text with amount 5000 and no date gives the
            ' text, then " | ", then 5000 as formatted by FormatNumber.
            Me.lbl_VerwendungText.Text = .VerwendungText + _
                IIf(.Verw_ZielBetrag > Double.MinValue, " | " + FormatNumber(.Verw_ZielBetrag), "") + _
                IIf(.Verw_ZielDatum > Date.MinValue, " | " + .Verw_ZielDatum.ToShortDateString, "")

        End With
        ' The detail form is disposed only after every result property has been read from it.
        oForm.Dispose()
    End Sub


    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    ''' <summary>
    ''' Closing path used by the OK button. On a deletion the validation is skipped, and a failure
    ''' in DatenFromFormToObj does not stop the save, so the delete still reaches
    ''' Projektdaten_Speichern. For new and changed records, either failure leaves the form open
    ''' with nothing saved.
    ''' </summary>
    Private Sub Ende()
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            ' STEtoTag runs before Validierung on every path that validates, because the checks
            ' and the later copy into the objects read values from the controls' Tag properties.
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
        End If

        ' Bild_Speichern must run before DatenFromFormToObj because it may rename or clear
        ' neuesBild, and DatenFromFormToObj stores that name in oDetailImmo.Bilddatei.
        Bild_Speichern()
        DatenFromFormToObj()
        If mbDatenUebernahmeFehler And AenderArt <> M_Prog.eAenderArt.Loeschen Then Exit Sub
        ' AenderArt is passed on, so this one call serves new, changed and deleted records alike.
        oImmo.Projektdaten_Speichern(AenderArt)

        ' Ein- und Auszahlungen Hauptobjekt samt 2 untergeordneten aktualisieren
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            Dim decRendite As Double = oImmo.ErmittleRendite(oImmo.oVermVerb.ID)
        End If

        ' Loose links are removed only after Projektdaten_Speichern has run for the deletion.
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            ' Verknüpfungen löschen, wenn Loeschen erfolgreich war
            oImmo.LoseVerbindungenLoeschen()
        End If

        ' Result receives the kind of change just performed before the references are dropped and
        ' the form closes.
        Result = AenderArt

        ' cImmo auch löschen:
        oImmo.oDetailImmo = Nothing
        oImmo.oEinAus = Nothing
        oImmo.oVertrag = Nothing
        oImmo.oVP = Nothing
        ' From here on oImmo is Nothing, so any handler reached after Ende that touches oImmo
        ' would raise a NullReferenceException.
        oImmo = Nothing

        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves without closing. Deletions are refused here because they are carried out only through
    ''' Ende.
    ''' </summary>
    Private Sub but_speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_speichern.Click
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            MessageBox.Show("Eine Löschung kann nicht gespeichert werden", "Speichern", _
                MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If

        oForm.STEtoTag()
        If Validierung() = False Then Exit Sub

        Bild_Speichern()
        DatenFromFormToObj()
        ' Unlike Ende, a failed copy into the objects always stops this save.
        If mbDatenUebernahmeFehler Then Exit Sub
        oImmo.Projektdaten_Speichern(AenderArt)
        ' After saving, the stored picture name becomes the old name. A later save in Aendern mode
        ' therefore neither deletes nor copies the file again unless another picture has been
        ' chosen.
        altesBild = neuesBild

        ' A new record takes its ID from oVermVerb after saving. Switching AenderArt to Aendern
        ' makes every later save from this form run in change mode.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ID_VermVerb = oImmo.oVermVerb.ID
        End If
        AenderArt = M_Prog.eAenderArt.Aendern
        Me.Text = " Immobilie ändern"

        ' The tooltip is created once and owned by components, so repeated saves reuse it. It
        ' appears offset from the button for 1300 ms.
        If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
        ttHinweis.ToolTipTitle = "gespeichert"
        ttHinweis.ToolTipIcon = ToolTipIcon.Info
        ttHinweis.Show("Immobilie wurde gespeichert", but_speichern, -20, -50, 1300)
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each Pruefe_ method returns an empty string on
    ''' success; the first non-empty result exits the function, and because Validierung was never
    ''' assigned it then returns False. TabPageNr must be set before each tab's checks so an error
    ''' can switch to that page.
    ''' </summary>
    Private Function Validierung() As Boolean

        Dim oPruef As New Validierung1
        Dim bytfehler As Byte = 0

        oPruef.TabCon = Me.TabControl1
        oPruef.TabPageNr = 0

        ' Control von oPruefzuordnen. tabcon muss vorher zugeordnet werden !
        ' True bedeutet: wenn Wert nicht im Control (sondern über Tag):
        If oPruef.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then Exit Function
        If oPruef.Pruefe_comi(comiArt1, True) <> "" Then Exit Function
        If oPruef.Pruefe_comi(comiNutzung, True) <> "" Then Exit Function
        If oPruef.Pruefe_Text(txt_Adresse, False, 0, 50) <> "" Then Exit Function
        If oPruef.Pruefe_DoubleZahl(Me.txtpAnteil1, True, 2, 0.01, 100) <> "" Then Exit Function
        ' Owner index 2 is the only choice that uses a second share. For every other listed index
        ' the second share is forced to 0 in both text and Tag, then checked against the range 0
        ' to 0.
        Select Case comiEigentuemer.SelectedIndex
            Case 0, 1, 3, 4, 5, 6, 7
                Me.txtpAnteil2.Text = "0,000" : txtpAnteil2.Tag = 0
                If oPruef.Pruefe_DoubleZahl(Me.txtpAnteil2, True, 1, 0, 0) <> "" Then Exit Function
            Case 2
                Me.txtpAnteil2.Visible = True
                If oPruef.Pruefe_DoubleZahl(Me.txtpAnteil2, True, 2, 0.01, 99.99) <> "" Then Exit Function
                ' The two shares may not exceed 100 together, e.g. 60 + 50 = 110 is rejected while
                ' 60 + 40 passes.
                If txtpAnteil2.Tag + txtpAnteil1.Tag > 100 Then
                    TabControl1.SelectedIndex = 0
                    Class_Fehler.Validierungsfehler(Me.txtpAnteil2, 1, "Eigentumsanteile", "Summe der Anteile ergibt über 100%")
                    Exit Function
                End If
        End Select
        If oPruef.Pruefe_Betrag(txtwStartwert, True, 1, 0, 0) <> "" Then Exit Function
        If oPruef.Pruefe_Betrag(txtwWertaktuell, True, 1, 0, 0) <> "" Then Exit Function
        ' Without Erbbaurecht the adjustment fields are not validated below, so their Tags are set
        ' to 0 instead.
        If Me.Erbbaurecht = False Then
            Me.txtiJahreZinsAnpassung.Tag = 0
            Me.txtpProzentErhoehung.Tag = 0
        End If
        If oPruef.Pruefe_comi(ComiLiquiditaet, False) <> "" Then Exit Function
        If oPruef.Pruefe_comi(ComiSicherheit, False) <> "" Then Exit Function
        If oPruef.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        ' Purpose 3 needs a text that only the details dialog writes into oImmo.oVermVerb, so this
        ' check reads the object rather than a control.
        If comiVerwendung.SelectedValue = 3 Then
            ' Verwendungszweck bei Art = 3
            If oImmo.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", _
                    "Bitte erfassen Sie einen Verwendungszweck")
                Exit Function
            End If
        End If

        ' Tabpage Grundbuch:
        oPruef.TabPageNr = 3
        If oPruef.Pruefe_Text(Txt_GBDaten, False, 0, 0) <> "" Then Exit Function

        ' All contract and payment checks apply only to an Erbbaurecht. This matches the part of
        ' DatenFromFormToObj that fills oVertrag, oEinAus and the two date records.
        If Erbbaurecht = True Then
            ' Tabpage Vertrag:
            oPruef.TabPageNr = 1
            If lbl_Vertragspartner.Text = "" Then
                TabControl1.SelectedIndex = 1
                Class_Fehler.Validierungsfehler(Me.lbl_Vertragspartner, 1, "Eigentümer (Grund)", _
                    "Bitte Eigentümer wählen. Klicken Sie auf den Button [wahl|neu]")
                Exit Function
            End If
            If oPruef.Pruefe_Text(txt_Vertragsnummer, False, 1, 50) <> "" Then Exit Function
            If oPruef.Pruefe_Datum(txtdVertragsbeginn, True, New Date(1899, 12, 31), New Date(2200, 12, 31)) <> "" Then Exit Function
            If oPruef.Pruefe_Datum(txtdVerlaengerungsdatum, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
            If oPruef.Pruefe_Datum(txtdVertragsende, True, New Date(1899, 1, 31), New Date(2999, 12, 31)) <> "" Then Exit Function
            If oPruef.Pruefe_Betrag(txtwBetrag, True, 1, 0, 0) <> "" Then Exit Function                               ' erbbauzins
            If oPruef.Pruefe_DoubleZahl(txtpProzentErhoehung, True, 1, 0, 500) <> "" Then Exit Function             ' prozentsatz
            ' Limiting the years to 1..20 keeps the later month count of years × 12 at most 240,
            ' which still fits the Byte DynIntervall. It also keeps the step above 0, which the
            ' Dynstart loop needs in order to end.
            If oPruef.Pruefe_GanzZahl(txtiJahreZinsAnpassung, True, 2, 1, 20) <> "" Then Exit Function            ' jahre
            If oPruef.Pruefe_comi(comiIntervallAllMon, True) <> "" Then Exit Function       ' erbbauzins - Intervall allgemein
            If oPruef.Pruefe_comi(comiZahlungsart, False) <> "" Then Exit Function
            ' KontoNr validieren:
            If comiZahlungsart.Tag = 2 Or comiZahlungsart.Tag = 3 Or comiZahlungsart.Tag = 4 Or _
                comiZahlungsart.Tag = 6 Then
                If ComiKontoNr.Text = "" Then
                    TabControl1.SelectedIndex = 1
                    Class_Fehler.Validierungsfehler(ComiKontoNr, 1, "KontoNr", _
                        "Bei dieser Zahlungsart bitte ein Konto wählen.")
                    Exit Function
                End If
            End If
            ' KontoNr bei Barzahlung (tag-Wert: 1) oder Gehaltsabzug (8) nicht eingeben
            If comiZahlungsart.Tag = 1 Or comiZahlungsart.Tag = 8 Then
                If ComiKontoNr.Text <> "" Then
                    TabControl1.SelectedIndex = 1
                    Class_Fehler.Validierungsfehler(ComiKontoNr, 1, "KontoNr", _
                        "Bei Barzahlung oder Gehaltsabzug KEINE KontoNr wählen.")
                    Exit Function
                End If
            End If
            ' Memo immer zuletzt
            If oPruef.Pruefe_Text(txt_Memo, False, 0, 50000) <> "" Then Exit Function

        End If

        Validierung = True

    End Function

    ''' <summary>
    ''' Copies the validated Tag values into oImmo.oVermVerb and oImmo.oDetailImmo, and for an
    ''' Erbbaurecht also into oVertrag, oEinAus, oTermine1 and oTermine2. A conversion such as
    ''' CByte, CDate or the Guid constructor that throws ends the copy early, leaving the objects
    ''' partly filled.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        ' von GB-Formular in das Immobilien-Objekt schreiben
        Dim tmpART As Object
        Dim datStart As Date
        Dim intZaehler As Integer
        Dim datNow As Date

        ' Exceptions are reported through Class_Fehler.Fehler and not rethrown. The flag
        ' mbDatenUebernahmeFehler tells Ende and but_speichern_Click not to save.
        mbDatenUebernahmeFehler = False
        Try

            With oImmo.oVermVerb                                                                             ' 2
                .Eigentuemer = CByte(comiEigentuemer.Tag)

                'Immobilie

                tmpART = "0202"                    ' 02 01 00 02
                If Erbbaurecht = True Then
                    tmpART &= "02"
                Else                                                                            ' Haus und Grund
                    tmpART &= "01"                                                                       ' 02 01
                End If
                tmpART &= Format(comiNutzung.Tag, "00")                          ' Nutzung (1 = privat/2 = verm.)
                tmpART &= Format(comiArt1.Tag, "00")                                               ' Art
                .Art = tmpART

                .Dialog = CByte(FormNr)
                .Bezeichnung = CStr(txt_Bezeichnung.Tag)

                .VermFord = True
                If Erbbaurecht = True Then
                    .Vermoegen = False
                Else
                    .Vermoegen = True
                End If

                .Kategorie = "Haus- und Grundbesitz"
                .bKategorie = 7
                .Startdatum = CDate(dtp_Anschaffungsdatum.Tag)
                .Startwert = CDbl(txtwStartwert.Tag)                                           ' Anschaffkosten
                .Wertdatum = CDate(dtp_WertDatum.Tag).Date
                .WertAktuell = CDbl(txtwWertaktuell.Tag)                                                ' Zeitwert 

                .Anteil1 = CDbl(txtpAnteil1.Tag)                                                     ' Kapitalanteil
                .Anteil2 = CDbl(txtpAnteil2.Tag)                                                     ' Kapitalanteil
                ' Each share's value is the current value times the share divided by 100, rounded
                ' to two places, e.g. 250000 with 40 gives 100000.
                .Wert1 = System.Math.Round(.WertAktuell * .Anteil1 / 100, 2)
                If .Anteil2 > Double.MinValue Then
                    .Wert2 = System.Math.Round(.WertAktuell * .Anteil2 / 100, 2)
                Else
                    .Wert2 = 0
                End If

                .Liquiditaet = CByte(ComiLiquiditaet.Tag)
                .Sicherheit = CByte(ComiSicherheit.Tag)

                .Verwendung = CByte(comiVerwendung.Tag)
                ' For any purpose other than 3, the text, target amount and target date are reset
                ' to empty and to the MinValue markers, which the label code in
                ' but_VwzDetails_Click treats as unset.
                If .Verwendung = 3 Then
                    ' Daten wurden vom Child-Form übertragen, aus oImmo.oVermVerb-Objekt
                Else
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Date.MinValue
                End If

                .Memo = CStr(txtsMemo.Tag)

                ' Rate and Intervall are written only for an Erbbaurecht; otherwise they keep
                ' whatever the object already held.
                If Erbbaurecht = True Then
                    .Rate = CDbl(txtwBetrag.Tag)                                          ' Erbbauzins-Betrag
                    .Intervall = CByte(comiIntervallAllMon.Tag)                   ' Erbbauzins-Intervall
                End If


                .DialogSeite = 1
            End With

            With oImmo.oDetailImmo
                .Adresse = CStr(txt_Adresse.Tag)                                                  ' Adresse

                If Erbbaurecht = True Then
                    ' Erbbauzins
                    .JahreZinsAnpassung = CByte(txtiJahreZinsAnpassung.Tag)     ' Zinsanpassung alle x Jahre
                    .ProzentErhoehung = CDbl(txtpProzentErhoehung.Tag)    ' Prozentsatz für den Anstieg der Zahlung
                End If

                .Bilddatei = Me.neuesBild
                .GBDaten = CStr(Txt_GBDaten.Tag)                   ' Grundbuch-Daten
            End With

            ' oVertrag must be filled before the two date records, because their dates and texts
            ' read Verlaengerungsdatum, Vertragsende, Vertragsbezeichnung and Vertragseigner from
            ' it.
            If Erbbaurecht = True Then
                ' Vertragsbereich füllen
                With oImmo.oVertrag
                    .Vertragseigner = CByte(comiEigentuemer.Tag)
                    .VArt = oImmo.oVermVerb.Art

                    .Dialog = CByte(FormNr)
                    .VKategorie = 2            ' Alle Erbbaurechtsverträge bekommen die VKategorie = 2
                    ' Sobald weitere Abteilungen die Verwaltung nutzen, muss die Kategorie verwaltungsabhängg gesetzt werden
                    .Vertragsbezeichnung = "Erbbaurechtsvertrag"
                    .Vertragsart1 = "Erbbaurecht"
                    .Vertragsnummer = CStr(txt_Vertragsnummer.Tag)

                    .Vertragsbeginn = CDate(txtdVertragsbeginn.Tag)
                    .Verlaengerungsdatum = CDate(txtdVerlaengerungsdatum.Tag)
                    .Vertragsende = CDate(txtdVertragsende.Tag)
                    .Memo = CStr(txt_Memo.Tag)

                    .DialogSeite = 2
                End With

                ' Ein- und Auszahlungs-Objekt (Zahlungen):

                With oImmo.oEinAus
                    ' idKunde is set only for new records, so a changed record keeps the value
                    ' already in the object.
                    If AenderArt = M_Prog.eAenderArt.Neu Then .idKunde = M_Prog.IDKunde
                    .EinAus = False   ' macht für Nachlass keinen Zins !
                    .Variabel = False
                    .Art = 190            ' Erbbauzins
                    .Bezeichnung = "Erbbauzins " & txt_Bezeichnung.Text
                    Select Case comiNutzung.Tag
                        Case 1      ' Grs
                            .bKat = 14            ' Versicherungsfoderungen 
                        Case 2     ' grsFim
                            .bKat = 20            ' Wohnfinanzierung / Miete
                        Case Else
                            .bKat = 23            ' freie Zahlungen
                    End Select

                    .Betrag = CDbl(txtwBetrag.Tag)
                    .Intervallallmon = CByte(comiIntervallAllMon.Tag)
                    .Faellig = CDate(DTP_Faellig.Tag).Date
                    .Ab = CDate(txtdVertragsbeginn.Tag)
                    .Bis = CDate(txtdVertragsende.Tag)
                    .Zahlungsart = CByte(comiZahlungsart.Tag)
                    .thesaurierend = False
                    .KontoNr = New System.Guid(ComiKontoNr.Tag.ToString)

                    .Dialogseite = 2

                    ' Dynamic increase is switched on only when the extension date, the years and
                    ' the percentage all differ from their MinValue markers. It then starts from
                    ' the current amount at the extension date, with an interval of years × 12
                    ' months, e.g. 5 years gives 60.
                    If txtdVerlaengerungsdatum.Tag <> Date.MinValue And _
                            CInt(txtiJahreZinsAnpassung.Tag) > Integer.MinValue And _
                            CDbl(txtpProzentErhoehung.Tag) > Double.MinValue Then
                        ' Alle Feder müssen gefüllt sein, sonst wird nicht angepasst
                        .ArtBerechnung = 1
                        .DynStartBetrag = CDbl(txtwBetrag.Tag)
                        .Dynstart = CDate(txtdVerlaengerungsdatum.Tag)
                        .DynIntervall = CByte(txtiJahreZinsAnpassung.Tag * 12)
                        .DynProz = CDbl(txtpProzentErhoehung.Tag)
                        ' Dynstart so anpassen, dass ein Termin in der Vergangenheit vemieden wird:
                        If .Dynstart <= Today.Date Then
                            datNow = .Dynstart
                            datStart = .Dynstart
                            intZaehler = 1
                            Do
                                datNow = datStart.AddMonths(CInt(txtiJahreZinsAnpassung.Tag * 12 * intZaehler))
                                intZaehler += 1
                            Loop While datNow <= Today.Date
                            .Dynstart = datNow  ' neuer Startpunkt in der Zukunft
                        End If
                    Else
                        ' Sonst alle Felder der dynamischen Anpassung auf leer:
                        .ArtBerechnung = 0
                        .DynStartBetrag = Double.MinValue                         ' dynamischer Startbetrag
                        .Dynstart = Date.MinValue                                          ' dynamischer Start
                        .DynIntervall = Byte.MaxValue                              ' dynamisches Intervall
                        .DynProz = Double.MinValue                                     ' dynamischer Prozentsatz (Steigerung)
                    End If

                    .ZAST = False
                    .ZASTimmer = False
                    ' jahrBetrag is computed last, once amount, interval and dynamic fields hold
                    ' their final values.
                    .jahrBetrag = .JahrBetrag_setzen()                                                            ' jahrbetrag errechnen
                End With

                ' Terminobjekte beschreiben (2 TerminDatensätze wegen Vertrag ab und Vertrag bis)
                ' Termine beschreiben: Erbbauzins
                With oImmo.oTermine1
                    .Datum = oImmo.oVertrag.Verlaengerungsdatum
                    .Betrag = 0
                    .sText = "Anpassung Erbbauzins:  " & oImmo.oVermVerb.Bezeichnung & ", " & oImmo.oVertrag.Vertragsbezeichnung & " - von " & oImmo.oVP.Firma1
                    ' Texts are cut to 255 characters; Left returns a shorter text unchanged.
                    .sText = Microsoft.VisualBasic.Left(.sText, 255)
                    .manuell = False : .intern = False : .Anlass = "Termin autom."
                    .idKunde = M_Prog.IDKunde            ' idKunde beschreiben !
                    ' P-Nr wird in Form_Immo beschrieben !
                    .PersNr = oImmo.oVertrag.Vertragseigner
                    ' lfdNr 1 and 2 tell the adjustment date and the end-of-contract date apart.
                    .lfdNr = 1
                End With

                ' Termine beschreiben: Vertrag bis
                With oImmo.oTermine2
                    .Datum = oImmo.oVertrag.Vertragsende
                    .Betrag = 0
                    .sText = "Heimfall des Grundstücks:  " & oImmo.oVermVerb.Bezeichnung & ", " & oImmo.oVertrag.Vertragsbezeichnung & " - an " & oImmo.oVP.Firma1
                    .sText = Microsoft.VisualBasic.Left(.sText, 255)
                    .manuell = False : .intern = False : .Anlass = "Termin autom."
                    .idKunde = M_Prog.IDKunde            ' idKunde beschreiben !
                    ' P-Nr wird in Form_Immo beschrieben !
                    .PersNr = oImmo.oVertrag.Vertragseigner
                    .lfdNr = 2
                End With

            End If
        Catch ex As Exception
            mbDatenUebernahmeFehler = True
            Class_Fehler.Fehler(ex, "Form_Immobilie > DatenFromFormToObj")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the picture file in the document folder in step with the record. Both names are first
    ''' reduced to bare file names, so they compare equal whatever folder they came from.
    ''' </summary>
    Private Sub Bild_Speichern()
        ' Das Bild wird hier nur kopiert und umbenannt.
        ' Die Daten werden über Aufrufende Prozedur in DB gespeichert
        ' hier auch: Wenn alter und neuer Bildname gleich sind, und Bild gelöscht wurde,
        ' auch die Bilddatei löschen

        Dim errNr As Byte
        Dim strErr As String
        Dim bolOK As Boolean
        Dim bolOK2 As Boolean

        ' Bildnamen prüfen:
        If Me.altesBild <> "" Then altesBild = Path.GetFileName(altesBild)
        If Me.neuesBild <> "" Then neuesBild = Path.GetFileName(neuesBild)

        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' Bild kopieren, umbenennen:
            If Me.neuesBild <> "" Then
                errNr = Class_Dokumente.Dokument_kopieren_in_DokuPfad(BildPfadDateiUrsprung, neuesBild)
                ' errNr sagt durch Rückgabewert, ob das Bild kopiert und umbenannt werden konnte,
                ' dann wird in neuesBild der neue Pfad übergeben
                ' Wenn erfolgreich, dann neuesBild fertigstellen
                If errNr = 0 Then
                    neuesBild = Path.GetFileName(neuesBild)
                Else
                    strErr = ""
                    ' Only codes 1, 2, 3 and 5 produce a message; code 4 and any other code stay
                    ' silent. Code 3 also clears neuesBild, so DatenFromFormToObj then stores no
                    ' picture name.
                    Select Case errNr
                        Case 1
                            strErr = "Es wurde kein Pfad übergeben."
                        Case 2
                            strErr = "Datei wurde nicht gefunden."
                        Case 3
                            strErr = "Es ist ein Fehler aufgetreten: " & Me.neuesBild
                            Me.neuesBild = ""
                        Case 4
                            strErr = ""
                        Case 5
                            strErr = "Fehler bei der Erstellung der Dateibezeichnung. " & _
                                "Evtl. wurde diese Datei bereits häufig importiert." & vbNewLine & vbNewLine & _
                                "Evtl. müssen Sie die Datei zuerst umbenennen."
                    End Select
                    If strErr <> "" Then MessageBox.Show(strErr, "Anbindung der Bilddatei war nicht möglich", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If

        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            ' Wenn Löschen, dann möglichst auch alte Dateien löschen, sonst zurückgelassen
            If Me.altesBild <> "" Then
                bolOK = Class_Dokumente.Dokument_Loeschen(altesBild)
                ' Keine Fehlerbehandlung. Wenn nicht geklappt, weiter wie bisher.
            End If
        End If

        ' In Aendern mode, an emptied neuesBild only deletes the old file, a replaced picture
        ' deletes the old file and copies the new one, and an unchanged name does nothing. A
        ' failed copy here shows no message and leaves neuesBild as it was.
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            ' neues Lodo wurde gelöscht:
            If Me.altesBild <> "" And Me.altesBild <> Me.neuesBild Then
                bolOK2 = Class_Dokumente.Dokument_Loeschen(altesBild)
            End If
            ' neues Lodo wurde eingefügt:
            If neuesBild <> "" And Me.altesBild <> Me.neuesBild Then
                ' Wenn erfolgreich, dann neuesBild fertigstellen
                If Class_Dokumente.Dokument_kopieren_in_DokuPfad(BildPfadDateiUrsprung, neuesBild) = 0 Then
                    neuesBild = Path.GetFileName(neuesBild)
                End If
            End If
        End If
        ' Ende Prozedur Bild_Speichern 
    End Sub

End Class
