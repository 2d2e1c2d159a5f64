' Manages the contribution entries (cEinAus objects in oBV.ListEinAus) of a building-savings
' contract form and the form's closing paths. New, edit and delete actions open a modal
' Form_Beitraege for one entry, then rebuild the grid from the list and recompute the paid-in sum.
' OK, contract dissolution and contract deletion all end in Ende, which recalculates, validates
' unless deleting, copies the controls' Tag values into the oBV objects and saves through
' Projektdaten_Speichern. A successful Ende or Abbrechen sets Result, releases oBV and hides the
' form, so callers read GetResult afterwards. Tab pages host child forms that are created when the
' page is entered.
Imports System.Windows.Forms

Imports vb = Microsoft.VisualBasic

Partial Public Class Form_Bausparvertrag
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

    '-----Neubeitrag-Button
    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        ' Stays Nothing when the contract start text is not a valid date, and is then passed to
        ' the dialog that way.
        Dim datBeginn As Date = Nothing
        Dim Fbeitraege As Form_Beitraege

        If IsDate(txtdVertragsbeginn.Text) Then datBeginn = CDate(txtdVertragsbeginn.Text)
        ' A fresh, empty entry for the dialog to fill; it is added to oBV only when the dialog
        ' reports Neu, so a cancelled dialog leaves the list unchanged.
        Dim cEA As New cEinAus
        Fbeitraege = New Form_Beitraege
        Call Fbeitraege.Aufruf_Beitraege(eAenderArt.Neu, cEA, ID_Vertrag, datBeginn, Nothing, 4, "")
        If Fbeitraege.Get_Result = eAenderArt.Neu Then
            oBV.EinAusNeuanlage(cEA)
        End If
        ' The grid is rebuilt whatever the dialog returned, and the paid-in sum is recomputed only
        ' after the dialog is disposed.
        Call EAsInDGVanzeigen()
        Fbeitraege.Dispose()
        Call Einbezahlt_ermitteln()
    End Sub


    ' ---- Ändern-Button geklickt ----
    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_aendern.Click
        Dim datBeginn As Date = Nothing
        Dim Fbeitraege As Form_Beitraege

        If IsDate(txtdVertragsbeginn.Text) Then datBeginn = CDate(txtdVertragsbeginn.Text)

        ' Returns the Tag of the selected grid row, which EAsInDGVanzeigen sets to the cEinAus;
        ' Nothing means no row is selected.
        Dim cEA As cEinAus = oForm.DGV_GewaehlteZeile_Tag(DGV)
        If cEA Is Nothing Then
            ' The tooltip is created once and tied to the components container, so it is disposed
            ' together with the form.
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ' Shows only a title and icon, placed above and to the left of the button for 1500 ms.
            ttHinweis.Show(" ", but_aendern, -30, -50, 1500)
        Else
            Fbeitraege = New Form_Beitraege
            ' On a dissolved contract the entry opens in Anzeigen mode without a start date;
            ' otherwise it opens in Aendern mode with the contract start.
            If chk_KontoAufgeloest.Checked = False Then
                Call Fbeitraege.Aufruf_Beitraege(eAenderArt.Aendern, cEA, ID_Vertrag, datBeginn, Nothing, 4, "")
            Else
                Call Fbeitraege.Aufruf_Beitraege(eAenderArt.Anzeigen, cEA, ID_Vertrag, Nothing, Nothing, 4, "")
            End If
            Call EAsInDGVanzeigen()
            Fbeitraege.Dispose()
            Call Einbezahlt_ermitteln()
        End If

    End Sub

    '----- Löschen-- Button geklickt ------------
    Private Sub but_LoeschenDGVR_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_LoeschenDGVR.Click

        Dim cEA As cEinAus = oForm.DGV_GewaehlteZeile_Tag(DGV)
        If cEA Is Nothing Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", but_LoeschenDGVR, -30, -50, 1500)
        Else
            Dim form_b As New Form_Beitraege

            ' Deletion is left to the dialog in Loeschen mode, and this form does not remove the
            ' entry from the list itself; entries whose Aenderart_EA is Loeschen are skipped when
            ' the grid is refilled.
            Call form_b.Aufruf_Beitraege(eAenderArt.Loeschen, cEA, ID_Vertrag, Nothing, Nothing, 4, "")

            Call EAsInDGVanzeigen()
            form_b.Dispose()

            Call Einbezahlt_ermitteln()
        End If
    End Sub
    ' --- Contextmenü DGV: Neu
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        ' The context-menu items reuse the button handlers, so both paths behave the same,
        ' including the no-selection hint.
        Call but_Neu_Click(sender, e)
    End Sub
    ' --- Contextmenü DGV: Ändern
    Private Sub ÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        Call but_aendern_Click(sender, e)
    End Sub
    ' --- Contextmenü DGV: Löschen
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Call but_LoeschenDGVR_Click_1(sender, e)
    End Sub

    '--- EINE Zeile des DGV mit Doppelklick ändern
    Private Sub DGV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex is -1 for the column header, so double-clicking the header does not open the
        ' edit dialog.
        If e.RowIndex > -1 Then
            Call but_aendern_Click(Me, e)
        End If
    End Sub

    '----- bei rechter Maustaste die entsprechende Zeile markieren ----
    Private Sub DGV_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' Selecting the row under a right-click makes the context menu act on that row; a
                ' header click gives RowIndex -1, which makes Rows(-1) throw, and that exception
                ' is swallowed.
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    '------------- EinAus anzeigen -------------------
    Private Sub EAsInDGVanzeigen()
        ' The grid is always rebuilt from the full list, so the edit and delete dialogs need no
        ' row-level update.
        DGV.Rows.Clear()
        Dim cRowIndx As Integer
        For Each cEA As cEinAus In oBV.ListEinAus
            ' Entries marked Loeschen or LN stay in ListEinAus but are never shown, so they cannot
            ' be selected for edit or delete.
            If cEA.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            If cEA.Aenderart_EA = eAenderArt.LN Then Continue For ' nicht anzeigen

            Dim cGZ As New DataGridViewRow
            ' Rows.Add returns the index of the new row, and the row is fetched again by that
            ' index, replacing the unattached DataGridViewRow made on the line before.
            cRowIndx = DGV.Rows.Add()
            cGZ = DGV.Rows(cRowIndx)
            cGZ.Cells("AB").Value = cEA.Ab
            ' Comparing with Nothing tests for the Date default value, so an open-ended entry
            ' shows an empty Bis cell instead of the minimum date.
            If cEA.Bis = Nothing Then
                cGZ.Cells("Bis").Value = Nothing
            Else
                cGZ.Cells("Bis").Value = cEA.Bis
            End If

            cGZ.Cells("Betrag").Value = cEA.Betrag
            cGZ.Cells("Intervall").Value = cEA.Get_IntervallAsString

            cGZ.Cells("Bezeichnung").Value = cEA.Bezeichnung
            cGZ.Cells("Dyn").Value = cEA.Get_DynProzAsString

            ' The row keeps the entry object itself, which lets the edit and delete handlers get
            ' it back from the selected row.
            cGZ.Tag = cEA
        Next

        ' Rows are sorted ascending by start date, and every row is then deselected so no entry
        ' stays selected after a rebuild.
        DGV.Sort(DGV.Columns("AB"), System.ComponentModel.ListSortDirection.Ascending)
        For Each cGZ As DataGridViewRow In DGV.Rows
            cGZ.Selected = False
        Next

    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
    End Sub

    ' ---------------- OK Button pressed --------------------
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        ' OK takes the same path as dissolving, with whatever AenderArt is currently set.
        Call Ende()
    End Sub

    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        Dim dat As Date

        Dim fVerAuf As New Form_Vertragsaufloesung(1)
        ' Makes Ende validate and save the contract as a change, not a deletion.
        AenderArt = eAenderArt.Aendern

        fVerAuf.ShowDialog()
        ' The date is read before the result is checked but is used only when the dialog was not
        ' cancelled.
        dat = fVerAuf.dtp_aufloesungsdatum.Value

        If fVerAuf.result = eAenderArt.Abbruch Then
            fVerAuf.Dispose()
            Exit Sub
        End If


        fVerAuf.Dispose()

        ' For each active entry, an end date after the dissolution date is rejected; for example,
        ' an entry ending one month after it blocks dissolution. An open end is allowed only when
        ' ArtBerechnung is 3, and such an entry must not start after the dissolution date.
        For Each cEA As cEinAus In oBV.ListEinAus
            If cEA.Aenderart_EA = eAenderArt.Loeschen Or cEA.Aenderart_EA = eAenderArt.LN Then Continue For
            If cEA.Bis > dat Or (cEA.Bis = Nothing And cEA.ArtBerechnung <> 3) Then
                MessageBox.Show("Bitte berichtigen Sie zuerst die 'bis incl.'-Daten der Beiträge!" + vbNewLine + "Diese dürfen nicht nach dem Auflösungsdatum liegen oder unbefristet sein.", "Vertrag auflösen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            If cEA.Bis = Nothing And cEA.ArtBerechnung = 3 And cEA.Ab > dat Then
                MessageBox.Show("Das Auflösungsdatum darf nicht vor der Einmalzahlung liegen!", "Vertrag auflösen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        Next
        ' Set only after every entry passes; DatenFromFormToObj copies it to oVertrag.geloescht
        ' and then keeps the existing Bis of the interest record.
        chk_KontoAufgeloest.Checked = True

        Call Ende()

    End Sub


    ' ----- Button löschen wurde geklickt
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' No is the default button, so pressing Enter does not delete.
        Dim result As DialogResult = MessageBox.Show("Diesen Bausparvertrag mit allen Daten unwiderrufbar löschen?" + vbNewLine + vbNewLine +
                                                     "Mit dieser Aktion werden alle Daten gelöscht." + vbNewLine +
                                                     "Sollen die Beiträge und Zinsen für andere Auswertungen erhalten bleiben," + vbNewLine +
                                                     "wählen Sie bitte 'Vertrag auflösen' anstatt 'Löschen'", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If result = Windows.Forms.DialogResult.No Then
            ' Resets the mode so a later OK saves as a change.
            AenderArt = eAenderArt.Aendern
            Exit Sub
        End If

        ' In Loeschen mode Ende skips validation and saves even if copying the form values failed.
        AenderArt = eAenderArt.Loeschen

        Call Ende()

    End Sub


    ' ---------------- gemeinsamer Teil der Beendigung -----------------------
    Private Sub Ende()
        ' Both values are recalculated before validation and saving, so the paid-in sum reflects
        ' the current entries and Wertdatum.
        Call Einbezahlt_ermitteln()
        Call RenditeBerechnen()

        If AenderArt <> eAenderArt.Loeschen Then
            '---zuerst die Validierung --------
            Call oForm.STEtoTag()
            ' On failed validation the form stays open, nothing is saved and Result is left as it
            ' was.
            If Validierung() = False Then Exit Sub
        End If

        Call DatenSpeichernInDB()
        ' A copy error outside deletion also keeps the form open; in that case DatenSpeichernInDB
        ' has already skipped the save.
        If mDatenFehler And AenderArt <> eAenderArt.Loeschen Then Exit Sub

        ' Result is set only on this successful path; oBV is released afterwards, so callers must
        ' use GetResult and not oBV once the form is hidden.
        Me.Result = AenderArt
        oBV.oVertrag = Nothing

        oBV.oVP = Nothing
        oBV = Nothing

        Me.Hide()

    End Sub

    ' -------- die Form-Werte in das Objekt und dann in die DB speichern ----------
    Private mDatenFehler As Boolean

    Private Sub DatenSpeichernInDB()
        Call DatenFromFormToObj()
        If mDatenFehler And AenderArt <> eAenderArt.Loeschen Then Exit Sub

        ' The save receives the current AenderArt, so the same call stores a new record, a change
        ' or a deletion.
        oBV.Projektdaten_Speichern(AenderArt) ' Bausparvertrag, standard ---
    End Sub

    Private Function Validierung() As Boolean
        Dim validierungF1 As New Validierung1

        validierungF1.TabCon = TabControl1
        validierungF1.TabPageNr = 0

        '--- Vertragsdaten DIALOG Seite 1
        If validierungF1.Pruefe_Text(txtsVertragsnummer, True, 1, 50) <> "" Then
            ' Exit Function returns the Boolean default False, so the first check that returns a
            ' non-empty message ends validation.
            Exit Function
        End If

        If validierungF1.Pruefe_Text(lbl_Vertragspartner, True, 1, 50) <> "" Then
            Exit Function
        End If

        If validierungF1.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        ' When the selected Verwendung is 3, a text captured through but_VwzDetails must already
        ' be in oVermVerb; if it is missing, the first tab is selected and the error is attached
        ' to that button.
        If comiVerwendung.SelectedValue = 3 Then
            If oBV.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                Exit Function
            End If
        End If

        If validierungF1.Pruefe_comi(ComiSicherheit, False) <> "" Then Exit Function


        If validierungF1.Pruefe_Text(txt_Tarif, True, 1, 50) <> "" Then Exit Function

        If validierungF1.Pruefe_DoubleZahl(txtpMindestguthaben, True, 1, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_GanzZahl(txtlMindestsparzeit, True, 2, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_Betrag(txtwRegelsparrate, False, 1, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_DoubleZahl(txtPDarlehensszins, False, 1, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_Betrag(txtwDarlrateproTsd, False, 1, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_Betrag(txtwNominalbetrag, True, 2, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_DoubleZahl(txtpAbschlussgeb, False, 1, 0, 0) <> "" Then Exit Function

        If validierungF1.Pruefe_Datum(txtdVertragsbeginn, True, Nothing, Nothing) <> "" Then Exit Function

        If validierungF1.Pruefe_DoubleZahl(txtpGuthabenzinssatz, True, 1, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_GanzZahl(txtlBewertungszahl, False, 1, 0, 0) <> "" Then Exit Function

        If validierungF1.Pruefe_Betrag(txtwWertAktuell, True, 1, 0, 0) <> "" Then Exit Function
        If validierungF1.Pruefe_Datum(txtdWertdatum, True, Nothing, Date.MaxValue) <> "" Then Exit Function

        If validierungF1.Pruefe_DoubleZahl(lblpRendite, False, 0, 0, 0) <> "" Then Exit Function

        ' ---- Vertragsdaten Dialog Seite 3
        If validierungF1.Pruefe_Text(txtsMemo, False, 0, 0) <> "" Then Exit Function

        validierungF1 = Nothing

        ' Reached only when every check above returned an empty string.
        Return True
    End Function

    ' --- die Werte aus der Form in das Objekt setzen ----
    Private Sub DatenFromFormToObj()
        ' Any exception is reported and marked in mDatenFehler; outside deletion the caller then
        ' does not go on to Projektdaten_Speichern.
        mDatenFehler = False
        Try
            '----- Vertrag -----------
            With oBV.oVertrag
                ' Values are read from the Tag properties, which hold the values the validation
                ' checked.
                .Vertragseigner = comiVertragseigner.Tag
                .VArt = 103000000
                .Dialog = eDialog.Bausparvertrag
                .VKategorie = 1
                .Vertragsbezeichnung = "Bausparvertrag"
                .Vertragsart1 = ""
                .Vertragsnummer = txtsVertragsnummer.Tag
                .Vertragsbeginn = CDate(txtdVertragsbeginn.Tag)
                .Memo = txtsMemo.Text
                .DialogSeite = 1
                .geloescht = chk_KontoAufgeloest.Checked
            End With
            '------------------------------------------

            With oBV.oVermVerb

                .Eigentuemer = comiVertragseigner.Tag
                .Art = oBV.oVertrag.VArt

                .Dialog = eDialog.Bausparvertrag
                .Bezeichnung = "Bausparvertrag"
                .VermFord = True
                .Vermoegen = False
                .Kategorie = "Bausparvertrag"
                .bKategorie = 3
                .Art1 = ""
                .Art2 = ""
                .Art3 = txt_Tarif.Tag

                .Nominalbetrag = txtwNominalbetrag.Tag
                .Startdatum = CDate(txtdVertragsbeginn.Tag)
                .Wertdatum = CDate(txtdWertdatum.Tag)

                .WertAktuell = txtwWertAktuell.Tag

                .Liquiditaet = 1
                .Sicherheit = ComiSicherheit.Tag
                .Rendite = CDbl(lblpRendite.Tag)
                .RenditeAktuell = CDbl(lblpRendite.Tag)

                ' For any Verwendung other than 3, the purpose text, target amount and target date
                ' are cleared, with Double.MinValue standing for an empty amount.
                .Verwendung = CByte(comiVerwendung.Tag)
                If .Verwendung <> 3 Then
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Nothing
                End If

                .DialogSeite = eDialogseite.erste

                ' The contract number is cut to its first 20 characters for KontoNr.
                .KontoNr = Strings.Left(txtsVertragsnummer.Tag, 20)
                ' The rate is the sum returned by BeitraegeHeute, stored with interval 1.
                .Rate = CDbl(oBV.BeitraegeHeute())
                .Intervall = 1               'INTERVALLKONSTANTEN.monatlich
                .Zinssatz = CDbl(txtpGuthabenzinssatz.Tag)

            End With

            '---- Auto-EinAusSatz Guthabenzins (Ertrag)  ------------
            With oBV.oEinAus
                ' idKunde is set only for new records, so an existing record keeps its customer.
                If AenderArt = eAenderArt.Neu Then
                    .idKunde = IDKunde
                End If
                .EinAus = True
                .Variabel = False
                .Art = eArt.Einkuenfte
                ' A credit interest rate of 1 or less moves the income to Sonstige_Einkuenfte.
                If txtpGuthabenzinssatz.Tag <= 1 Then .Art = eArt.Sonstige_Einkuenfte
                .Bezeichnung = "Zins aus Bausparvertrag"
                .bKat = eBausteine.Bausparvertrag

                ' The yearly interest is rate times balance divided by 100, rounded to 2 places
                ' with Math.Round's default banker's rounding; a rate of 1.5 on a balance of 10000
                ' gives 150.00.
                .Betrag = Math.Round(txtpGuthabenzinssatz.Tag * txtwWertAktuell.Tag / 100, 2)

                .Intervallallmon = 12
                .Freibetragsart = eFreibetragsart.kein
                .Faellig = New Date(2000, 12, 30) ' Jahreswechsel
                .Ab = Today.Date
                ' Bis is cleared only for an active contract; a dissolved contract keeps whatever
                ' end date the record already has.
                If chk_KontoAufgeloest.Checked = False Then .Bis = Nothing
                .Zahlungsart = eZahlungsart.Jahresersatzrate
                .thesaurierend = True
                .Dialogseite = fDialogseite.erste

                .ArtBerechnung = eArtBerechnung.ohne
                .ZAST = True
                .jahrBetrag = .JahrBetrag_setzen   ' Zwingend am schluss  

            End With

            '------ Detaildaten BV ----------------
            With oBV.oDetail

                .Mindesguthaben = CDbl(txtpMindestguthaben.Tag)
                .Mindestsparzeit = txtlMindestsparzeit.Tag
                .PDarlehen = CDbl(txtPDarlehensszins.Tag)
                .DarlRate = txtwDarlrateproTsd.Tag
                .Abschlussgebuehr = CDbl(txtpAbschlussgeb.Tag)
                .PGuthabenzins = CDbl(txtpGuthabenzinssatz.Tag)
                .Bewertungszahl = txtlBewertungszahl.Tag
                .zugeteilt = chk_zugeteilt.Checked
                .Regelsparrate = txtwRegelsparrate.Tag

            End With


            With oBV.oTermine
                ' The reminder uses oVermVerb.Enddatum, which this method does not set.
                .Datum = oBV.oVermVerb.Enddatum
                .Betrag = oBV.oVermVerb.Nominalbetrag
                .sText = "Mindestsparzeit für Bausparvertrag abgelaufen:  " & oBV.oVermVerb.Bezeichnung & " - Nr: " & oBV.oVertrag.Vertragsnummer & " bei " & oBV.oVP.Firma1
                ' The reminder text is limited to its first 255 characters.
                .sText = Strings.Left(.sText, 255)
                .manuell = False
                .idKunde = IDKunde
                .PersNr = oBV.oVertrag.Vertragseigner
                .intern = False
                .Anlass = "Termin autom."
                .lfdNr = 1

            End With

        Catch ex As Exception
            ' The error is reported and flagged, but objects filled before the exception keep
            ' their new values.
            Class_Fehler.Fehler(ex, "Form_Bausparvertrag > DatenFromFormToObj")
            mDatenFehler = True
        End Try
    End Sub


    '------------ Abbrechen-Button angeklickt ------------------------------
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        ' Cancel saves nothing, reports Abbruch and releases oBV just as a successful Ende does.
        Me.Result = eAenderArt.Abbruch
        oBV.oVertrag = Nothing
        oBV.oVP = Nothing
        oBV = Nothing
        Me.Hide()
    End Sub


    ' ------ Ergebnis der Form-Daten sind #eAenderArt# ---------
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            ' Meaningful only after the form has been hidden by Ende or Abbrechen; before that it
            ' holds whatever Result was set to elsewhere.
            Return Result
        End Get
    End Property

    ' -- Navigation bei der WIZARD
    Private Sub but_zurueck_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        Call blaettern(False)
    End Sub

    Private Sub but_weiter_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        Call blaettern(True)
    End Sub

    ''' <summary>
    ''' The page index moves by one step and stays within 0 to TabCount-1; the back and next buttons
    ''' are then disabled on the first and last pages.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With TabControl1
            If weiter Then
                If .SelectedIndex < .TabCount - 1 Then .SelectedIndex = .SelectedIndex + 1
            Else
                If .SelectedIndex > 0 Then .SelectedIndex = .SelectedIndex - 1
            End If
            If .SelectedIndex = 0 Then
                but_zurueck.Enabled = False
            Else
                but_zurueck.Enabled = True
            End If
            If .SelectedIndex = .TabCount - 1 Then
                but_weiter.Enabled = False
            Else
                but_weiter.Enabled = True
            End If
        End With
    End Sub


    ''' <summary>
    ''' Applies the same enable rule as blaettern, based on the currently selected index.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TabControl1.SelectedIndex = 0 Then
            but_zurueck.Enabled = False
        Else
            but_zurueck.Enabled = True
        End If
        If TabControl1.SelectedIndex = TabControl1.TabCount - 1 Then
            but_weiter.Enabled = False
        Else
            but_weiter.Enabled = True
        End If
    End Sub

    '-------- Tab-/Smartpart # Historische Z I N S E R T R A E G E  # -----------
    Private Sub Hist_ertraege_Start()

        '------ die Entspr. Form aufrufen --------
        With formHistErtraege
            ' The form is embedded as a borderless child control that fills the tab page.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill

            TabPageHistErtraege.Controls.Add(formHistErtraege)
            formHistErtraege.BringToFront()
            formHistErtraege.Show()
        End With

        ' Called after Show, so the embedded form is already visible when it receives the contract
        ' and partner data.
        formHistErtraege.Aufruf(oBV.ID_Vertrag, oBV.oVertrag.Vertragseigner, oBV.oVertrag.Vertragsnummer, oBV.oVP.Kurzbezeichnung, oBV.oVP.ID)
        ' Returns activation to this form after the child form was shown.
        Me.Activate()

    End Sub

    Private Sub TabPageDokumente_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter

        ' An empty contract ID is reported as an error and no documents form is created.
        If ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Form_LV > TabPageDokumente_Enter > Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
        Else
            ' A new documents form is built on every entry to the page; the Leave handler removes
            ' and disposes it again.
            FDoc = New Form_Dokumente(ID_Vertrag)

            With FDoc
                .TopLevel = False
                .FormBorderStyle = FormBorderStyle.None
                .Dock = DockStyle.Fill

                TabPageDokumente.Controls.Add(FDoc)
                FDoc.BringToFront()
                FDoc.Show()
            End With
            Me.Activate()

        End If
    End Sub
    
    Private Sub TabPageDokumente_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        ' Errors are swallowed, for example when FDoc is Nothing because Enter reported an empty
        ' ID.
        Try
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()

            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_Sicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(oBV.oVermVerb.ID)
    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter

        ' Unlike the documents page, the information form is created only on the first entry and
        ' is kept afterwards.
        If FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(CInt(FormNr)))

                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()

            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub

    '-------- Diese Form / Daten / Uebersicht in den oberen Titelfeld setzen ------------
    Private Sub Ueberschriftsetzen()
        Try
            lbl_Uebs.Text = " Bausparvertrag"
            ' The nominal amount is added to the title only when its text box is visible.
            If txtwNominalbetrag.Visible = True Then
                lbl_Uebs.Text &= " " & txtwNominalbetrag.Text
            End If
            lbl_Uebs.Text &= " " & lbl_Vertragspartner.Text
            If chk_KontoAufgeloest.Checked = True Then lbl_Uebs.Text &= "  | erloschen"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub but_Einbezahlt_Ermitteln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_einbezahltermitteln.Click
        ' The button refuses to calculate without a balance date, while the automatic calls just
        ' clear the field.
        If IsDate(txtdWertdatum.Text) = False Then
            MessageBox.Show("Bitte erfassen Sie das Datum des Kontostandes.", "")
            Exit Sub
        End If
        Call Einbezahlt_ermitteln()
        Call RenditeBerechnen()
    End Sub

    '--- eingezahlt ermitteln ------------
    Private Sub Einbezahlt_ermitteln()
        Try
            If IsDate(txtdWertdatum.Text) = False Then
                txt_Einbezahlt.Text = ""
                ' Double.MinValue in the Tag marks "no value", the same marker used elsewhere for
                ' empty amounts.
                txt_Einbezahlt.Tag = Double.MinValue
                Exit Sub
            End If


            ' Sums the contributions up to the balance date, rounds the total commercially to 2
            ' places and shows it with the "n" number format.
            Dim eingezahlt As Double = CDbl(oBV.SummeDerBeitraege(CDate(txtdWertdatum.Text)))
            eingezahlt = Class_KfmRechnen.KfmRunden(eingezahlt, 2)
            txt_Einbezahlt.Text = Format(eingezahlt, "n")
            txt_Einbezahlt.Tag = eingezahlt

        Catch ex As Exception
            ' Any failure is treated like a missing date: the field is cleared and the Tag is set
            ' to Double.MinValue.
            txt_Einbezahlt.Text = ""
            txt_Einbezahlt.Tag = Double.MinValue
        End Try
    End Sub


    ''' <summary>
    ''' Recomputes the sum first and only afterwards warns when there are no contribution entries.
    ''' </summary>
    Private Sub but_EinbezBetrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Einbezahlt_ermitteln()

        If oBV.ListEinAus.Count = 0 Then
            MessageBox.Show("Bitte zuerst die Beiträge erfassen", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' A changed current balance triggers recalculation of the paid-in sum once the box has passed
    ''' validation.
    ''' </summary>
    Private Sub txtwWertAktuell_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwWertAktuell.Validated
        Call Einbezahlt_ermitteln()
    End Sub


End Class
