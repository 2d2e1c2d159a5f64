' Code behind the installment-loan form: it builds a dated cash-flow schedule from payout, fees
' and installments to compute the displayed rate, validates the inputs, copies control Tag values
' into the loan objects and saves or deletes them. The OK, delete and terminate buttons all close
' through Ende, while the save button runs the same steps but keeps the form open. Both paths
' recompute in the order Raten_berechnen, Stand_berechnen, Rendite_berechnen, then copy controls
' to Tags, validate and save, stopping when validation fails or bDatenFehler is set. Two tab pages
' host child forms that are created and embedded when the page is entered.
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class Form_Ratenkredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Error flag shared by the save steps: DatenSpeichernInDB clears it and DatenFromFormToObj
    ''' sets it on any exception, so callers check it after saving and keep the form open instead of
    ''' closing or reporting success.
    ''' </summary>
    Private bDatenFehler As Boolean

    ''' <summary>
    ''' Feeds every cash flow into oXIR and shows the computed rate; any failed date or number
    ''' conversion in the schedule clears the rate label and returns, which later makes validation
    ''' of lblpRendite fail.
    ''' </summary>
    Sub Rendite_berechnen()
        Dim oXIR As New Class_EffZiPAngV2000
        Dim EffZinsSatz As Double

        Try

            ' The payout at the start date opens the series; every later flow is added with Hinzu.
            oXIR.Start(CDate(txtdStartdatum.Text), CDbl(txtwStartwert.Text))


            ' A fee is included only when both its date and amount parse; a half-filled pair is
            ' silently ignored here and rejected later by Validierung.
            If IsDate(txtdDatGeb1.Text) And IsNumeric(txtwgeb1.Text) Then oXIR.Hinzu(CDate(txtdDatGeb1.Text), CDbl(txtwgeb1.Text))
            If IsDate(txtdDatGeb2.Text) And IsNumeric(txtwgeb2.Text) Then oXIR.Hinzu(CDate(txtdDatGeb2.Text), CDbl(txtwgeb2.Text))

            Dim DatV As DateTime = CDate(txtdAb.Text)
            Dim DArbInt As DateTime = CDate(lbldbis.Text)
            Dim DatV0 As DateTime = CDate(txtdStartdatum.Text)
            Dim ProzMon As Long = 0
            ' Number of months between installments, taken from the interval combo text; it is
            ' used as the AddMonths step in the loop below.
            Dim IntMon As Integer = M_EinAus.GetIntervallNr(comiIntervallAllMon.Text)
            Dim Rate As Double


            Rate = CDbl(txtwBetrag.Text)

            ' The first installment falls on txtdAb and uses the deviating first amount when one
            ' is entered.
            If IsNumeric(txtwAbwErsteRate.Text) Then
                oXIR.Hinzu(DatV, CDbl(txtwAbwErsteRate.Text))
            Else
                oXIR.Hinzu(DatV, Rate)
            End If

            ' Each date is computed from DatV plus the accumulated months rather than by stepping
            ' from the previous date, so month-end days do not drift: from 31 Jan with a 1-month
            ' step the dates are 28 Feb, then 31 Mar, not 28 Mar.
            Dim ArbInt As Date = DatV
            While ArbInt <= DArbInt


                ' First and last dates are skipped because they are added separately with their
                ' possibly deviating amounts.
                If ArbInt <> DatV And ArbInt <> DArbInt Then oXIR.Hinzu(ArbInt, Rate)

                ProzMon = ProzMon + IntMon


                ArbInt = DatV.AddMonths(CInt(ProzMon))

            End While

            ' The last installment is added at the end date shown in lbldbis, using the deviating
            ' last amount if present.
            If IsNumeric(txtwAbwLetzteRate.Text) Then
                oXIR.Hinzu(DArbInt, CDbl(txtwAbwLetzteRate.Text))
            Else
                oXIR.Hinzu(DArbInt, Rate)
            End If


        Catch exp As Exception
            lblpRendite.Text = ""
            Exit Sub
        End Try

        ' Double.MinValue is treated as "no result" and leaves the label empty; otherwise the rate
        ' is shown with two decimals, e.g. 5.678 becomes 5.68.
        EffZinsSatz = oXIR.GetEffzinssatz
        If EffZinsSatz <> Double.MinValue Then
            lblpRendite.Text = Format(EffZinsSatz, "#0.00")
        Else
            lblpRendite.Text = ""
        End If

        oXIR = Nothing

    End Sub

    ''' <summary>
    ''' Total of all installments: regular amount times count, with one regular installment replaced
    ''' by each deviating one. Example: 200 × 24 = 4800; a first rate of 150 gives 4800 − 200 + 150
    ''' = 4750. Returns -1 when a field does not convert, which Validierung treats as "skip the
    ''' comparison".
    ''' </summary>
    Function Gesamtbetrag_berechnen() As Double
        Try
            Dim Gesamtbetrag As Double = 0

            Gesamtbetrag = CDbl(txtwBetrag.Text) * CInt(txtiRatenanzahl.Text)

            If IsNumeric(txtwAbwErsteRate.Text) Then
                Gesamtbetrag = Gesamtbetrag - CDbl(txtwBetrag.Text)
                Gesamtbetrag = Gesamtbetrag + CDbl(txtwAbwErsteRate.Text)
            End If

            If IsNumeric(txtwAbwLetzteRate.Text) Then
                Gesamtbetrag = Gesamtbetrag - CDbl(txtwBetrag.Text)
                Gesamtbetrag = Gesamtbetrag + CDbl(txtwAbwLetzteRate.Text)
            End If

            Return Gesamtbetrag
        Catch exp As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Saves with the current AenderArt and closes through the shared Ende path.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    ''' <summary>
    ''' The confirmation defaults to No; answering No resets AenderArt to Aendern, while Yes sets
    ''' Loeschen so that Ende skips validation and DatenSpeichernInDB passes the deletion straight
    ''' to Projektdaten_Speichern.
    ''' </summary>
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click

        Dim antwort As DialogResult

        antwort = MessageBox.Show("Diesen Ratenkredit mit allen Daten unwiderrufbar löschen?" & vbCrLf & vbCrLf & _
        "Mit dieser Aktion werden alle Daten gelöscht." & vbCrLf & _
        "Sollen die Daten (z.B. Raten) für andere Auswertungen erhalten bleiben," & vbCrLf & _
        "wählen Sie bitte 'Vertrag auflösen' anstatt 'Löschen'", "Löschen", MessageBoxButtons.YesNo, _
        MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

        If antwort = Windows.Forms.DialogResult.No Then
            AenderArt = M_Prog.eAenderArt.Aendern
            Exit Sub
        End If

        AenderArt = M_Prog.eAenderArt.Loeschen
        Ende()

    End Sub

    ''' <summary>
    ''' Opens the termination dialog; AenderArt is set to Aendern before it opens, and the chosen
    ''' date is read before the dialog is disposed.
    ''' </summary>
    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click

        Dim vertauf As Form_Vertragsaufloesung
        Dim dtp_aufloesungsdatum As Date

        vertauf = New Form_Vertragsaufloesung(1)

        AenderArt = M_Prog.eAenderArt.Aendern

        vertauf.ShowDialog()
        dtp_aufloesungsdatum = vertauf.dtp_aufloesungsdatum.Value

        If vertauf.result = M_Prog.eAenderArt.Abbruch Then
            vertauf.Dispose()
            Exit Sub
        End If

        vertauf.Dispose()

        ' The comparison below relies on lbldbis.Tag holding the last installment date after this
        ' call.
        oForm.ValiDatum(lbldbis)

        ' If the last installment falls after the termination date, the user must first adjust the
        ' installments, and nothing is marked or saved; otherwise the contract is flagged as
        ' terminated, which DatenFromFormToObj stores in geloescht.
        If lbldbis.Tag > dtp_aufloesungsdatum Then
            MessageBox.Show("Bitte erfassen Sie die effektiven Ratenzahlungen. " & vbCrLf _
                            & "Bei vorzeitiger Tilgung passen Sie die Anzahl der Raten an und erfassen unter 'abweichende letzte Rate' den Ablösungsbetrag." & vbCrLf _
                            & "Löschen Sie ggf. Kreditsicherheiten, da diese mit der Kontoauflösung nicht automatisch freigegeben werden.", "Kreditvertrag auflösen", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        chk_KontoAufgeloest.Checked = True

        Ende()

    End Sub

    ''' <summary>
    ''' Shared closing path. Control values are copied to their Tags before validation because
    ''' Validierung and DatenFromFormToObj read the Tags. A deletion skips validation entirely.
    ''' </summary>
    Private Sub Ende()

        Raten_berechnen()

        Stand_berechnen()
        Rendite_berechnen()

        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            oForm.STEtoTag() 'Steuerelement - Tag
            If Not Validierung() Then Exit Sub
        End If


        DatenSpeichernInDB()
        If bDatenFehler Then Exit Sub

        ' Reached only after a successful save; the object references are released and the form is
        ' hidden rather than closed so the caller can still read GetResult.
        Result = AenderArt

        oRKr.oVertrag = Nothing
        oRKr.oVP = Nothing
        oRKr = Nothing

        Me.Hide()


    End Sub

    ''' <summary>
    ''' Same recompute, validate and save sequence as Ende, but the form stays open; afterwards
    ''' AenderArt becomes Aendern, so later saves pass Aendern and no longer assign idKunde in
    ''' DatenFromFormToObj.
    ''' </summary>
    Private Sub but_Speichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Speichern.Click

        Raten_berechnen()

        Stand_berechnen()
        Rendite_berechnen()


        oForm.STEtoTag() 'Steuerelement - Tag
        If Not Validierung() Then Exit Sub

        DatenSpeichernInDB()
        If bDatenFehler Then Exit Sub

        Text = " Ratenkredit | ändern"
        AenderArt = M_Prog.eAenderArt.Aendern

        Dim Ahinw As Form_Kurzhinweis
        Ahinw = New Form_Kurzhinweis
        Ahinw.Aufruf("Daten wurden gespeichert", 1, 1)

    End Sub

    ''' <summary>
    ''' Clears the error flag first so a failure from an earlier attempt cannot block this save; the
    ''' form-to-object copy runs only when not deleting.
    ''' </summary>
    Private Sub DatenSpeichernInDB()

        bDatenFehler = False
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then DatenFromFormToObj()
        If bDatenFehler Then Exit Sub

        oRKr.Projektdaten_Speichern(AenderArt)

    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure; every Exit Function
    ''' returns the default False, and True is returned only after all checks pass. Each Pruefe_
    ''' call signals success by returning an empty string.
    ''' </summary>
    Private Function Validierung() As Boolean

        Dim antwort As DialogResult
        Dim Valid1 As Validierung1 = New Validierung1
        Dim gesamtbetrag As Double

        With Valid1
            .TabCon = TabControl1
            .TabPageNr = 0

            If .Pruefe_Betrag(txtwStartwert, True, 2, 0, 0) <> "" Then Exit Function
            If .Pruefe_Datum(txtdStartdatum, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
            If .Pruefe_DoubleZahl(txtpZinssatz, True, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_Datum(txtdDatGeb1, False, Date.MinValue, Date.MinValue) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwgeb1, False, 1, 0, 0) <> "" Then Exit Function

            ' Date and amount of a fee must be filled together or left empty together.
            If (txtdDatGeb1.Text <> "") And (txtwgeb1.Text = "") Then
                Class_Fehler.Validierungsfehler(txtwgeb1, 2, "Betrag und Datum müssen ausgefüllt oder leer sein.", "")
                Return False
            End If
            If (txtdDatGeb1.Text = "") And (txtwgeb1.Text <> "") Then
                Class_Fehler.Validierungsfehler(txtwgeb1, 2, "Betrag und Datum müssen ausgefüllt oder leer sein.", "")
                Return False
            End If
            If .Pruefe_Datum(txtdDatGeb2, False, Date.MinValue, Date.MinValue) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwgeb2, False, 1, 0, 0) <> "" Then Exit Function


            If (txtdDatGeb2.Text <> "") And (txtwgeb2.Text = "") Then
                Class_Fehler.Validierungsfehler(txtwgeb2, 2, "Betrag und Datum müssen ausgefüllt oder leer sein.", "")
                Return False
            End If
            If (txtdDatGeb2.Text = "") And (txtwgeb2.Text <> "") Then
                Class_Fehler.Validierungsfehler(txtwgeb2, 2, "Betrag und Datum müssen ausgefüllt oder leer sein.", "")
                Return False
            End If
            If .Pruefe_Text(txt_Bezeichnung, False, 2, 50) <> "" Then Exit Function
            If .Pruefe_Text(lbl_Vertragspartner, True, 2, 50) <> "" Then Exit Function
            If .Pruefe_GanzZahl(comiVertragseigner, True, 2, 1, 9) <> "" Then Exit Function
            If .Pruefe_Datum(txtdVertragsbeginn, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
            If .Pruefe_Text(txtsVertragsnummer, True, 1, 50) <> "" Then Exit Function
            ' The first installment date must lie between the start date and 15 years after it,
            ' read from the start date's Tag, so STEtoTag has to run first.
            If .Pruefe_Datum(txtdAb, True, CDate(txtdStartdatum.Tag), CDate(txtdStartdatum.Tag).AddYears(15)) <> "" Then Exit Function
            If .Pruefe_GanzZahl(txtiRatenanzahl, True, 1, 1, 500) <> "" Then Exit Function
            If comiIntervallAllMon.Text = "" Then
                Class_Fehler.Validierungsfehler(comiIntervallAllMon, 1, "Intervall", "kein Intervall gewählt")
                Exit Function
            End If

            ' lbldbis is a label, so its Tag is set here by hand; an invalid date leaves the Tag
            ' empty.
            If Not IsDate(lbldbis.Text) Then
                Class_Fehler.Validierungsfehler(lbldbis, 1, "Datum letzte Rate", "ungültiges Datum")
                lbldbis.Tag = ""
                Exit Function
            Else
                lbldbis.Tag = CDate(lbldbis.Text)
            End If

            If .Pruefe_Betrag(txtwBetrag, True, 2, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwAbwErsteRate, False, 2, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwAbwLetzteRate, False, 2, 0, 0) <> "" Then Exit Function

            ' At most one of the first and last installments may deviate.
            If txtwAbwErsteRate.Text <> "" And txtwAbwLetzteRate.Text <> "" Then
                Class_Fehler.Validierungsfehler(txtwAbwLetzteRate, 2, 7, "", "Entweder keine Rate oder die erste oder die letzte Rate kann abweichen. " & vbCrLf & vbCrLf & "Nicht jedoch die erste und letzte Rate!")
                Exit Function
            End If

            ' Payment types with Tag 2 or 3 require an account number, and Tag 1 (cash, per the
            ' message) must have none.
            If (comiZahlungsart.Tag = 2 Or comiZahlungsart.Tag = 3) Then
                If comiKontoNR.Text = "" Then
                    Class_Fehler.Validierungsfehler(comiKontoNR, 1, "KontoNr", "Bei dieser Zahlungsart bitte ein KontoNr wählen.")
                    Exit Function
                End If
            End If

            If (comiZahlungsart.Tag = 1) Then
                If comiKontoNR.Text <> "" Then
                    Class_Fehler.Validierungsfehler(comiKontoNR, 1, "KontoNr", "Bei Barzahlung KEINE KontoNr wählen.")
                    Exit Function
                End If
            End If


            If .Pruefe_comi(comiEAKategorie, True) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwWertAktuell, True, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_Datum(txtdWertdatum, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function

            If .Pruefe_Text(txtsMemo, False, 0, 0) <> "" Then Exit Function
            ' A missing description is replaced by a default built from the contract partner, with
            ' the Tag cut to the 50-character limit checked above.
            If txt_Bezeichnung.Text = "" Then
                txt_Bezeichnung.Text = "Ratenkredit " & lbl_Vertragspartner.Text
                txt_Bezeichnung.Tag = Strings.Left(txt_Bezeichnung.Text, 50)
            End If

            ' Warns when all installments together are less than the payout; answering Yes sends
            ' the user back to correct, No continues. A -1 result fails the >= 0 test and skips
            ' the warning.
            gesamtbetrag = Gesamtbetrag_berechnen()
            If gesamtbetrag >= 0 And gesamtbetrag < CDbl((txtwStartwert.Text)) Then
                antwort = MessageBox.Show("Der Gesamtbetrag aller Raten ist kleiner als der Auszahlungsbetrag." & vbCrLf & "Eingaben berichtigen ?", "Achtung", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                If antwort = Windows.Forms.DialogResult.Yes Then
                    Return False
                End If

            End If

            ' The rate label must hold a number, so a failed Rendite_berechnen blocks saving.
            If .Pruefe_DoubleZahl(lblpRendite, True, 1, 0, 0) <> "" Then Exit Function

        End With

        Valid1 = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Copies the validated Tag values into the contract, asset/liability, in/out payment, detail
    ''' and reminder objects held by oRKr; any exception sets bDatenFehler and is reported, which
    ''' stops the save.
    ''' </summary>
    Private Sub DatenFromFormToObj()

        Try

            With oRKr.oVertrag
                .Vertragseigner = comiVertragseigner.Tag
                .VArt = 302010000
                .Dialog = 110
                .VKategorie = 3
                .Vertragsbezeichnung = txt_Bezeichnung.Tag
                .Vertragsart1 = "Ratenkredit"
                .Vertragsnummer = txtsVertragsnummer.Tag
                .Vertragsbeginn = txtdVertragsbeginn.Tag
                .Vertragsende = lbldbis.Tag
                .Memo = txtsMemo.Tag
                .DialogSeite = 1
                .geloescht = chk_KontoAufgeloest.Checked
            End With

            With oRKr.oVermVerb
                .Eigentuemer = comiVertragseigner.Tag
                .Art = 302010000
                .Dialog = 110
                .Bezeichnung = txt_Bezeichnung.Tag
                .VermFord = False
                .Vermoegen = False
                .Kategorie = "sonstige Kredite und Darlehen"
                .bKategorie = 22
                .Art1 = "Ratenkredit"
                .Startdatum = txtdStartdatum.Tag
                .Startwert = txtwStartwert.Tag
                .Wertdatum = txtdWertdatum.Tag
                .WertAktuell = txtwWertAktuell.Tag
                .Enddatum = lbldbis.Tag
                .Rendite = lblpRendite.Tag
                .DialogSeite = 1
                .KontoNr = Strings.Left(txtsVertragsnummer.Tag, 20)
                .Zinssatz = txtpZinssatz.Tag
                .Rate = txtwBetrag.Tag
                .Intervall = comiIntervallAllMon.Tag
            End With

            Dim AufhebeFlag As Byte = 0

            If txtwAbwErsteRate.Text <> "" Then AufhebeFlag = 1
            If txtwAbwLetzteRate.Text <> "" Then AufhebeFlag = 2

            With oRKr.oEinAus

                ' The customer ID is assigned only for new records.
                If AenderArt = M_Prog.eAenderArt.Neu Then .idKunde = M_Prog.IDKunde

                .EinAus = False
                .Variabel = False
                .Art = 150
                .Bezeichnung = "Kreditrate"
                .bKat = comiEAKategorie.Tag
                .Betrag = txtwBetrag.Tag
                .Intervallallmon = comiIntervallAllMon.Tag
                .Faellig = txtdAb.Tag
                .Ab = txtdAb.Tag
                .Bis = lbldbis.Tag
                .Zahlungsart = comiZahlungsart.Tag
                ' The account Tag is parsed as a GUID string; a Tag that is not one throws and
                ' ends up in the Catch below.
                .KontoNr = New Guid(comiKontoNR.Tag.ToString())
                .Dialogseite = 1
                .lfdNr = 1
                .ArtBerechnung = 0
                ' JahrBetrag_setzen is evaluated after the amount and interval above have been
                ' assigned.
                .jahrBetrag = .JahrBetrag_setzen
            End With

            With oRKr.oDetail
                .Zinssatz = txtpZinssatz.Tag
                .proMoJa = comiProMoJa.Tag
                .gebuehr1 = radJGebuehr1.Tag
                .gebuehr2 = radJGebuehr2.Tag
                .datgeb1 = txtdDatGeb1.Tag
                .datgeb2 = txtdDatGeb2.Tag
                .geb1 = txtwgeb1.Tag
                .geb2 = txtwgeb2.Tag

                .AbwErsteRate = txtwAbwErsteRate.Tag
                .AbwLetzteRate = txtwAbwLetzteRate.Tag
                .RSBerAuto = radJRSBerAuto.Tag
                .Ratenanzahl = txtiRatenanzahl.Tag


            End With

            ' The reminder is dated at the contract end and uses values assigned to oVertrag and
            ' oVermVerb above, so this block must come after them; its text is cut to 255
            ' characters.
            With oRKr.oTermine
                .Datum = oRKr.oVertrag.Vertragsende
                .Betrag = 0
                .sText = "Letzte Kreditrate:  " & oRKr.oVermVerb.Bezeichnung & " bei " & oRKr.oVP.Firma1 & " - Nr: " & oRKr.oVertrag.Vertragsnummer

                .sText = Strings.Left(.sText, 255)
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .lfdNr = 1
            End With

        Catch ex As Exception

            bDatenFehler = True
            Class_Fehler.Fehler(ex, "Form_Ratenkredit > DatenFromFormToObj")

        End Try

    End Sub

    ''' <summary>
    ''' Cancels without saving; Result is set to Abbruch before the form hides so the caller can
    ''' read it via GetResult.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click

        Result = M_Prog.eAenderArt.Abbruch
        oRKr.oVertrag = Nothing
        oRKr.oVP = Nothing
        oRKr = Nothing

        Me.Hide()

    End Sub

    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property

    ''' <summary>
    ''' Automatic calculation disables manual entry of the current value and its date; switching it
    ''' off enables them and selects RadioButton2.
    ''' </summary>
    Private Sub radJRSBerAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radJRSBerAuto.CheckedChanged

        If radJRSBerAuto.Checked Then
            txtwWertAktuell.Enabled = False
            txtdWertdatum.Enabled = False
        Else
            txtwWertAktuell.Enabled = True
            txtdWertdatum.Enabled = True
            RadioButton2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Loan securities need the saved record's ID, so an unsaved loan sends the user back to the
    ''' first tab. The child form is embedded as a non-top-level form filling the tab page.
    ''' </summary>
    Private Sub TabPage_Kreditsicherheiten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageKreditsicherheiten.Enter

        If oRKr.oVermVerb.ID = Guid.Empty Then
            MessageBox.Show("Bitte speichern Sie zuerst den Kredit (Button 'Speichern')." & vbCrLf & _
                            "Sie können anschließend die Kreditsicherheiten erfassen.", "Kreditsicherheiten", MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Me.TabControl1.SelectedIndex = 0
            Exit Sub
        End If

        SDoc = New Form_Kreditsicherheiten(oRKr.oVermVerb.ID, AenderArt)


        'Grunddaten
        With SDoc

            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill

        End With


        Me.TabPageKreditsicherheiten.Controls.Add(SDoc)

        SDoc.BringToFront()

        SDoc.Show()

        Me.Activate()
    End Sub

    ''' <summary>
    ''' Removes and disposes the embedded child form; exceptions are swallowed, for example when
    ''' Enter returned early and SDoc is Nothing.
    ''' </summary>
    Private Sub TabPageKreditsicherheiten_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageKreditsicherheiten.Leave

        Try

            Me.TabPageKreditsicherheiten.Controls.Remove(SDoc)
            SDoc.Close()
            SDoc.Dispose()
            SDoc = Nothing

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Documents need the contract ID; an empty ID is logged with the current AenderArt and no
    ''' child form is embedded.
    ''' </summary>
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Dokumente.Enter

        If ID_Vertrag = System.Guid.Empty Then
            Class_Fehler.Fehler("Form_LV > TabPageDokumente_Enter > Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString())
            Exit Sub
        End If

        FDoc = New Form_Dokumente(ID_Vertrag)

        'Grunddaten
        With FDoc

            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill

        End With


        Me.TabPage_Dokumente.Controls.Add(FDoc)

        FDoc.BringToFront()

        FDoc.Show()

        Me.Activate()
    End Sub

End Class
